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
    PPID nvarchar(50) NULL,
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
-- With no @TransID (the pick lists of issues and receipts), each line's quantity still to receive and a Selected tick.
CREATE PROCEDURE PM_spProductionOrderF_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, D.InvQty - ISNULL(R.Qty, 0) AS InvQtyRM,
        D.InvQty - ISNULL(R.Qty, 0) AS InvQtyRQ, CONVERT(bit, 0) AS Selected
    FROM PM_tblProductionOrderF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID
    LEFT JOIN (SELECT F.PMFRowID, SUM(CASE WHEN H.IsOT = 1 THEN -F.InvQty ELSE F.InvQty END) AS Qty FROM PM_tblProductionFinishedF F
        INNER JOIN PM_tblProductionFinished H ON H.MRowID = F.MRowID GROUP BY F.PMFRowID) R ON ISNULL(@TransID, '') = '' AND R.PMFRowID = D.RowID
    WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE PM_spProductionOrderM_Load @MRowID nvarchar(50), @IsBal bit = 0
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, D.InvQty - ISNULL(E.Qty, 0) + ISNULL(R.Qty, 0) AS InvQtyRM,
        D.InvQty - ISNULL(E.Qty, 0) + ISNULL(R.Qty, 0) AS InvQtyEX, ISNULL(E.Qty, 0) - ISNULL(R.Qty, 0) AS InvQtyBA,
        CONVERT(decimal(28, 4), 0) AS InvQtyMI, CONVERT(bit, 0) AS Selected
    FROM PM_tblProductionOrderM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID
    LEFT JOIN (SELECT PMDRowID, SUM(InvQty) AS Qty FROM PM_tblProductionMExportDetail GROUP BY PMDRowID) E ON @IsBal = 1 AND E.PMDRowID = D.RowID
    LEFT JOIN (SELECT PMDRowID, SUM(InvQty) AS Qty FROM PM_tblProductionMImportDetail GROUP BY PMDRowID) R ON @IsBal = 1 AND R.PMDRowID = D.RowID
    WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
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
    AutomaticText nvarchar(128) NULL,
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
    ItemSize int NOT NULL DEFAULT 0,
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
-- Every finished good with its norms (one row a norm; a product with none yet gives one row to add its first from).
CREATE PROCEDURE PM_spProductionNorm_Find @SessionID nvarchar(50),
    @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT P.MRowID, P.StampID, I.ItemID AS FItemID, P.FColorID, ISNULL(P.FItemSize, 0) AS FItemSize, ISNULL(P.Factor1, 1) AS Factor1, '
        + 'ISNULL(P.Factor2, 1) AS Factor2, ISNULL(P.ScrapPer, 0) AS ScrapPer, P.TransID, P.MemoVN, P.MemoEG, P.Remarks, ISNULL(P.iApp, 0) AS iApp, '
        + 'ISNULL(P.IsLocked, 0) AS IsLocked, ISNULL(P.IsClosed, 0) AS IsClosed, P.CreatorID, I.ItemName, I.InvUMID, I.VolUMID, I.IsFGood, I.IsColor, I.IsSize '
        + 'FROM CF_tblItemList I LEFT JOIN PM_tblProductionNorm P ON P.FItemID = I.ItemID' + dbo.AP_fWhere(@Where1, @Where2,
        '(I.IsFGood = 1 OR P.MRowID IS NOT NULL)')
        + ' ORDER BY I.ItemID, P.FColorID, P.FItemSize'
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
    EXEC ('SELECT N.* FROM (SELECT M.RowID, M.MRowID, N.FItemID, F.ItemName AS FItemName, N.FColorID, N.FItemSize, M.MItemID, I.ItemName, I.InvUMID, I.VolUMID, I.IsColor, I.IsSize, I.IsFixedFactor, '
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

-- The lines the screens stage under @SessionID (…Tmp), and the documents saved from them or deleted.
CREATE TABLE PM_tblProductionRequiredFTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionRequiredFTmp_Save @SRowID nvarchar(50) = NULL, @SOMRowID nvarchar(50) = NULL,
    @SODRowID nvarchar(50) = NULL, @PPMRowID nvarchar(50) = NULL, @PPPRowID nvarchar(50) = NULL, @FItemID nvarchar(50) = NULL,
    @FColorID nvarchar(50) = NULL, @FItemSize int = NULL, @StoreID nvarchar(50) = NULL, @Date1 datetime = NULL,
    @Date2 datetime = NULL, @Factor decimal(28, 6) = NULL, @InvQty decimal(28, 4) = NULL, @VolQty decimal(28, 4) = NULL,
    @IsScrap bit = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionRequiredFTmp (SessionID, RowID, SOMRowID, SODRowID, PPMRowID, PPPRowID, FItemID, FColorID, FItemSize, StoreID, Date1, Date2, Factor, InvQty, VolQty, IsScrap, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @SOMRowID, @SODRowID, @PPMRowID, @PPPRowID, @FItemID, @FColorID, ISNULL(@FItemSize, 0), @StoreID, @Date1, @Date2, ISNULL(@Factor, 1), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), ISNULL(@IsScrap, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionOrderFTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
-- A product line is of group 1 (TransType 0), a scrap line (IsScrap) of group 2 (TransType 1), as the order's grids split them.
CREATE PROCEDURE PM_spProductionOrderFTmp_Save @SRowID nvarchar(50) = NULL, @SOMRowID nvarchar(50) = NULL,
    @SODRowID nvarchar(50) = NULL, @PPMRowID nvarchar(50) = NULL, @PPPRowID nvarchar(50) = NULL, @MQMRowID nvarchar(50) = NULL,
    @MQDRowID nvarchar(50) = NULL, @FItemID nvarchar(50) = NULL, @FColorID nvarchar(50) = NULL, @FItemSize int = NULL,
    @StoreID nvarchar(50) = NULL, @Date1 datetime = NULL, @Date2 datetime = NULL, @Factor decimal(28, 6) = NULL,
    @ScrapPer decimal(28, 4) = NULL, @InvQty decimal(28, 4) = NULL, @VolQty decimal(28, 4) = NULL, @InvUnit decimal(28, 4) = NULL,
    @VolUnit decimal(28, 4) = NULL, @VATID nvarchar(50) = NULL, @BaseAmtBefVAT decimal(28, 4) = NULL,
    @BaseAmtVAT decimal(28, 4) = NULL, @BaseAmtAftVAT decimal(28, 4) = NULL, @IsScrap bit = NULL, @IsWrap bit = NULL,
    @TransType int = NULL, @iGroup1 int = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL, @iLock int = NULL,
    @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionOrderFTmp (SessionID, RowID, SOMRowID, SODRowID, PPMRowID, PPPRowID, MQMRowID, MQDRowID, FItemID, FColorID, FItemSize, StoreID, Date1, Date2, Factor, ScrapPer, InvQty, VolQty, InvUnit, VolUnit, VATID, BaseAmtBefVAT, BaseAmtVAT, BaseAmtAftVAT, IsScrap, IsWrap, TransType, iGroup1, Remarks, iRow, iLock)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @SOMRowID, @SODRowID, @PPMRowID, @PPPRowID, @MQMRowID, @MQDRowID, @FItemID, @FColorID, ISNULL(@FItemSize, 0), @StoreID, @Date1, @Date2, ISNULL(@Factor, 1), ISNULL(@ScrapPer, 0), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), ISNULL(@InvUnit, 0), ISNULL(@VolUnit, 0), @VATID, ISNULL(@BaseAmtBefVAT, 0), ISNULL(@BaseAmtVAT, 0), ISNULL(@BaseAmtAftVAT, 0), ISNULL(@IsScrap, 0), ISNULL(@IsWrap, 0), ISNULL(@TransType, CASE WHEN @IsScrap = 1 THEN 1 ELSE 0 END), ISNULL(@iGroup1, CASE WHEN @IsScrap = 1 THEN 2 ELSE 1 END), @Remarks, ISNULL(@iRow, 0), ISNULL(@iLock, 0))
GO
CREATE TABLE PM_tblProductionOrderMTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionOrderMTmp_Save @SRowID nvarchar(50) = NULL, @SOMRowID nvarchar(50) = NULL,
    @PPMRowID nvarchar(50) = NULL, @PMFRowID nvarchar(50) = NULL, @FItemID nvarchar(50) = NULL, @MItemID nvarchar(50) = NULL,
    @MColorID nvarchar(50) = NULL, @MItemSize int = NULL, @StoreID nvarchar(50) = NULL, @Date1 datetime = NULL,
    @Date2 datetime = NULL, @Factor decimal(28, 6) = NULL, @LossPer decimal(28, 4) = NULL, @InvQty decimal(28, 4) = NULL,
    @VolQty decimal(28, 4) = NULL, @IsWrap bit = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionOrderMTmp (SessionID, RowID, SOMRowID, PPMRowID, PMFRowID, FItemID, MItemID, MColorID, MItemSize, StoreID, Date1, Date2, Factor, LossPer, InvQty, VolQty, IsWrap, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @SOMRowID, @PPMRowID, @PMFRowID, @FItemID, @MItemID, @MColorID, ISNULL(@MItemSize, 0), @StoreID, @Date1, @Date2, ISNULL(@Factor, 1), ISNULL(@LossPer, 0), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), ISNULL(@IsWrap, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionOrderJTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionOrderJTmp_Save @SRowID nvarchar(50) = NULL, @StageID nvarchar(50) = NULL, @Date1 datetime = NULL,
    @Date2 datetime = NULL, @InvQty decimal(28, 4) = NULL, @InvUnit decimal(28, 4) = NULL, @Amount decimal(28, 4) = NULL,
    @Remarks nvarchar(500) = NULL, @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionOrderJTmp (SessionID, RowID, StageID, Date1, Date2, InvQty, InvUnit, Amount, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @StageID, @Date1, @Date2, ISNULL(@InvQty, 0), ISNULL(@InvUnit, 0), ISNULL(@Amount, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionFinishedFTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionFinishedFTmp_Save @SRowID nvarchar(50) = NULL, @SOMRowID nvarchar(50) = NULL,
    @PPMRowID nvarchar(50) = NULL, @PMMRowID nvarchar(50) = NULL, @PMFRowID nvarchar(50) = NULL, @PMID nvarchar(50) = NULL,
    @FItemID nvarchar(50) = NULL, @FColorID nvarchar(50) = NULL, @FItemSize int = NULL, @StoreID nvarchar(50) = NULL,
    @LocationID nvarchar(50) = NULL, @Factor decimal(28, 6) = NULL, @InvQty decimal(28, 4) = NULL, @VolQty decimal(28, 4) = NULL,
    @PkgQty decimal(28, 4) = NULL, @InvCost decimal(28, 4) = NULL, @VolCost decimal(28, 4) = NULL, @CostAmt decimal(28, 4) = NULL,
    @InvUnit decimal(28, 4) = NULL, @VolUnit decimal(28, 4) = NULL, @VATID nvarchar(50) = NULL,
    @BaseAmtBefVAT decimal(28, 4) = NULL, @BaseAmtVAT decimal(28, 4) = NULL, @BaseAmtAftVAT decimal(28, 4) = NULL,
    @ExpAcctID nvarchar(50) = NULL, @InvAcctID nvarchar(50) = NULL, @OffAcctID nvarchar(50) = NULL, @IsScrap bit = NULL,
    @IsWrap bit = NULL, @IsCost bit = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionFinishedFTmp (SessionID, RowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, PMID, FItemID, FColorID, FItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, CostAmt, InvUnit, VolUnit, VATID, BaseAmtBefVAT, BaseAmtVAT, BaseAmtAftVAT, ExpAcctID, InvAcctID, OffAcctID, IsScrap, IsWrap, IsCost, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @SOMRowID, @PPMRowID, @PMMRowID, @PMFRowID, @PMID, @FItemID, @FColorID, ISNULL(@FItemSize, 0), @StoreID, @LocationID, ISNULL(@Factor, 1), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), ISNULL(@PkgQty, 0), ISNULL(@InvCost, 0), ISNULL(@VolCost, 0), ISNULL(@CostAmt, 0), ISNULL(@InvUnit, 0), ISNULL(@VolUnit, 0), @VATID, ISNULL(@BaseAmtBefVAT, 0), ISNULL(@BaseAmtVAT, 0), ISNULL(@BaseAmtAftVAT, 0), @ExpAcctID, @InvAcctID, @OffAcctID, ISNULL(@IsScrap, 0), ISNULL(@IsWrap, 0), ISNULL(@IsCost, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionFinishedMTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionFinishedMTmp_Save @SRowID nvarchar(50) = NULL, @SOMRowID nvarchar(50) = NULL,
    @PPMRowID nvarchar(50) = NULL, @PMMRowID nvarchar(50) = NULL, @PMFRowID nvarchar(50) = NULL, @PFFRowID nvarchar(50) = NULL,
    @MItemID nvarchar(50) = NULL, @MColorID nvarchar(50) = NULL, @MItemSize int = NULL, @StoreID nvarchar(50) = NULL,
    @LocationID nvarchar(50) = NULL, @Factor decimal(28, 6) = NULL, @InvQty decimal(28, 4) = NULL, @VolQty decimal(28, 4) = NULL,
    @PkgQty decimal(28, 4) = NULL, @InvCost decimal(28, 4) = NULL, @VolCost decimal(28, 4) = NULL, @CostAmt decimal(28, 4) = NULL,
    @InvAcctID nvarchar(50) = NULL, @OffAcctID nvarchar(50) = NULL, @IsWrap bit = NULL, @Remarks nvarchar(500) = NULL,
    @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionFinishedMTmp (SessionID, RowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, PFFRowID, MItemID, MColorID, MItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, CostAmt, InvAcctID, OffAcctID, IsWrap, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @SOMRowID, @PPMRowID, @PMMRowID, @PMFRowID, @PFFRowID, @MItemID, @MColorID, ISNULL(@MItemSize, 0), @StoreID, @LocationID, ISNULL(@Factor, 1), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), ISNULL(@PkgQty, 0), ISNULL(@InvCost, 0), ISNULL(@VolCost, 0), ISNULL(@CostAmt, 0), @InvAcctID, @OffAcctID, ISNULL(@IsWrap, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionFinishedETmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionFinishedETmp_Save @SRowID nvarchar(50) = NULL, @StageID nvarchar(50) = NULL,
    @EmployeeID nvarchar(50) = NULL, @MachineID nvarchar(50) = NULL, @InvQty decimal(28, 4) = NULL, @InvUnit decimal(28, 4) = NULL,
    @Amount decimal(28, 4) = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionFinishedETmp (SessionID, RowID, StageID, EmployeeID, MachineID, InvQty, InvUnit, Amount, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @StageID, @EmployeeID, @MachineID, ISNULL(@InvQty, 0), ISNULL(@InvUnit, 0), ISNULL(@Amount, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionComparedDetailTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
    MRowID nvarchar(50) NULL,
    PMMRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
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
CREATE PROCEDURE PM_spProductionComparedDetailTmp_Save @SRowID nvarchar(50) = NULL, @PMMRowID nvarchar(50) = NULL,
    @ItemID nvarchar(50) = NULL, @ColorID nvarchar(50) = NULL, @ItemSize int = NULL, @InvQty decimal(28, 4) = NULL,
    @InvUnit decimal(28, 4) = NULL, @BaseAmtBefVAT decimal(28, 4) = NULL, @VATID nvarchar(50) = NULL,
    @BaseAmtVAT decimal(28, 4) = NULL, @BaseAmtAftVAT decimal(28, 4) = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL,
    @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionComparedDetailTmp (SessionID, RowID, PMMRowID, ItemID, ColorID, ItemSize, InvQty, InvUnit, BaseAmtBefVAT, VATID, BaseAmtVAT, BaseAmtAftVAT, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @PMMRowID, @ItemID, @ColorID, ISNULL(@ItemSize, 0), ISNULL(@InvQty, 0), ISNULL(@InvUnit, 0), ISNULL(@BaseAmtBefVAT, 0), @VATID, ISNULL(@BaseAmtVAT, 0), ISNULL(@BaseAmtAftVAT, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionMExportDetailTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionMExportDetailTmp_Save @SRowID nvarchar(50) = NULL, @PMMRowID nvarchar(50) = NULL,
    @PMDRowID nvarchar(50) = NULL, @ItemID nvarchar(50) = NULL, @ColorID nvarchar(50) = NULL, @ItemSize nvarchar(50) = NULL,
    @StoreID nvarchar(50) = NULL, @InvQty decimal(28, 4) = NULL, @VolQty decimal(28, 4) = NULL, @Remarks nvarchar(500) = NULL,
    @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionMExportDetailTmp (SessionID, RowID, PMMRowID, PMDRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, VolQty, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @PMMRowID, @PMDRowID, @ItemID, @ColorID, @ItemSize, @StoreID, ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionMImportDetailTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionMImportDetailTmp_Save @SRowID nvarchar(50) = NULL, @PMMRowID nvarchar(50) = NULL,
    @PMDRowID nvarchar(50) = NULL, @ItemID nvarchar(50) = NULL, @ColorID nvarchar(50) = NULL, @ItemSize nvarchar(50) = NULL,
    @StoreID nvarchar(50) = NULL, @InvQty decimal(28, 4) = NULL, @VolQty decimal(28, 4) = NULL, @Remarks nvarchar(500) = NULL,
    @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionMImportDetailTmp (SessionID, RowID, PMMRowID, PMDRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, VolQty, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @PMMRowID, @PMDRowID, @ItemID, @ColorID, @ItemSize, @StoreID, ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionTransferDetailTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionTransferDetailTmp_Save @SRowID nvarchar(50) = NULL, @PMMRowID nvarchar(50) = NULL,
    @PMFRowID nvarchar(50) = NULL, @ItemID nvarchar(50) = NULL, @ColorID nvarchar(50) = NULL, @ItemSize nvarchar(50) = NULL,
    @StoreID nvarchar(50) = NULL, @InvQty decimal(28, 4) = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL,
    @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionTransferDetailTmp (SessionID, RowID, PMMRowID, PMFRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @PMMRowID, @PMFRowID, @ItemID, @ColorID, @ItemSize, @StoreID, ISNULL(@InvQty, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionMaterialFTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionMaterialFTmp_Save @SRowID nvarchar(50) = NULL, @SOMRowID nvarchar(50) = NULL,
    @SODRowID nvarchar(50) = NULL, @FItemID nvarchar(50) = NULL, @FColorID nvarchar(50) = NULL, @FItemSize int = NULL,
    @Date1 datetime = NULL, @Date2 datetime = NULL, @Factor decimal(28, 6) = NULL, @InvQty decimal(28, 4) = NULL,
    @VolQty decimal(28, 4) = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionMaterialFTmp (SessionID, RowID, SOMRowID, SODRowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQty, VolQty, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @SOMRowID, @SODRowID, @FItemID, @FColorID, ISNULL(@FItemSize, 0), @Date1, @Date2, ISNULL(@Factor, 1), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionMaterialPTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionMaterialPTmp_Save @SRowID nvarchar(50) = NULL, @FItemID nvarchar(50) = NULL,
    @FColorID nvarchar(50) = NULL, @FItemSize int = NULL, @Date1 datetime = NULL, @Date2 datetime = NULL,
    @Factor decimal(28, 6) = NULL, @InvQtyRQ decimal(28, 4) = NULL, @VolQtyRQ decimal(28, 4) = NULL,
    @InvQtyBA decimal(28, 4) = NULL, @VolQtyBA decimal(28, 4) = NULL, @InvQtyRS decimal(28, 4) = NULL,
    @VolQtyRS decimal(28, 4) = NULL, @InvQty decimal(28, 4) = NULL, @VolQty decimal(28, 4) = NULL, @iRow int = NULL,
    @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionMaterialPTmp (SessionID, RowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQtyRQ, VolQtyRQ, InvQtyBA, VolQtyBA, InvQtyRS, VolQtyRS, InvQty, VolQty, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @FItemID, @FColorID, ISNULL(@FItemSize, 0), @Date1, @Date2, ISNULL(@Factor, 1), ISNULL(@InvQtyRQ, 0), ISNULL(@VolQtyRQ, 0), ISNULL(@InvQtyBA, 0), ISNULL(@VolQtyBA, 0), ISNULL(@InvQtyRS, 0), ISNULL(@VolQtyRS, 0), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionMaterialMTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionMaterialMTmp_Save @SRowID nvarchar(50) = NULL, @MItemID nvarchar(50) = NULL,
    @MColorID nvarchar(50) = NULL, @MItemSize int = NULL, @Date1 datetime = NULL, @Date2 datetime = NULL,
    @Factor decimal(28, 6) = NULL, @InvQtyDM decimal(28, 4) = NULL, @VolQtyDM decimal(28, 4) = NULL,
    @InvQtyBA decimal(28, 4) = NULL, @VolQtyBA decimal(28, 4) = NULL, @InvQty decimal(28, 4) = NULL, @VolQty decimal(28, 4) = NULL,
    @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionMaterialMTmp (SessionID, RowID, MItemID, MColorID, MItemSize, Date1, Date2, Factor, InvQtyDM, VolQtyDM, InvQtyBA, VolQtyBA, InvQty, VolQty, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @MItemID, @MColorID, ISNULL(@MItemSize, 0), @Date1, @Date2, ISNULL(@Factor, 1), ISNULL(@InvQtyDM, 0), ISNULL(@VolQtyDM, 0), ISNULL(@InvQtyBA, 0), ISNULL(@VolQtyBA, 0), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionPlanFTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionPlanFTmp_Save @SRowID nvarchar(50) = NULL, @SOMRowID nvarchar(50) = NULL,
    @SODRowID nvarchar(50) = NULL, @FItemID nvarchar(50) = NULL, @FColorID nvarchar(50) = NULL, @FItemSize int = NULL,
    @Date1 datetime = NULL, @Date2 datetime = NULL, @Factor decimal(28, 6) = NULL, @InvQty decimal(28, 4) = NULL,
    @VolQty decimal(28, 4) = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionPlanFTmp (SessionID, RowID, SOMRowID, SODRowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQty, VolQty, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @SOMRowID, @SODRowID, @FItemID, @FColorID, ISNULL(@FItemSize, 0), @Date1, @Date2, ISNULL(@Factor, 1), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionPlanPTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionPlanPTmp_Save @SRowID nvarchar(50) = NULL, @FItemID nvarchar(50) = NULL,
    @FColorID nvarchar(50) = NULL, @FItemSize int = NULL, @Date1 datetime = NULL, @Date2 datetime = NULL,
    @Factor decimal(28, 6) = NULL, @InvQtyRQ decimal(28, 4) = NULL, @VolQtyRQ decimal(28, 4) = NULL,
    @InvQtyBA decimal(28, 4) = NULL, @VolQtyBA decimal(28, 4) = NULL, @InvQtyRS decimal(28, 4) = NULL,
    @VolQtyRS decimal(28, 4) = NULL, @InvQty decimal(28, 4) = NULL, @VolQty decimal(28, 4) = NULL, @iRow int = NULL,
    @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionPlanPTmp (SessionID, RowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQtyRQ, VolQtyRQ, InvQtyBA, VolQtyBA, InvQtyRS, VolQtyRS, InvQty, VolQty, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @FItemID, @FColorID, ISNULL(@FItemSize, 0), @Date1, @Date2, ISNULL(@Factor, 1), ISNULL(@InvQtyRQ, 0), ISNULL(@VolQtyRQ, 0), ISNULL(@InvQtyBA, 0), ISNULL(@VolQtyBA, 0), ISNULL(@InvQtyRS, 0), ISNULL(@VolQtyRS, 0), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionPlanMTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionPlanMTmp_Save @SRowID nvarchar(50) = NULL, @MItemID nvarchar(50) = NULL,
    @MColorID nvarchar(50) = NULL, @MItemSize int = NULL, @Date1 datetime = NULL, @Date2 datetime = NULL,
    @Factor decimal(28, 6) = NULL, @InvQty decimal(28, 4) = NULL, @VolQty decimal(28, 4) = NULL, @iRow int = NULL,
    @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionPlanMTmp (SessionID, RowID, MItemID, MColorID, MItemSize, Date1, Date2, Factor, InvQty, VolQty, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @MItemID, @MColorID, ISNULL(@MItemSize, 0), @Date1, @Date2, ISNULL(@Factor, 1), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionNormMaterialTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE PM_spProductionNormMaterialTmp_Save @SRowID nvarchar(50) = NULL, @MItemID nvarchar(50) = NULL,
    @MColorID nvarchar(50) = NULL, @MItemSize int = NULL, @Factor decimal(28, 6) = NULL, @InvQty decimal(28, 4) = NULL,
    @VolQty decimal(28, 4) = NULL, @InvCost decimal(28, 4) = NULL, @VolCost decimal(28, 4) = NULL, @AmtCost decimal(28, 4) = NULL,
    @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionNormMaterialTmp (SessionID, RowID, MItemID, MColorID, MItemSize, Factor, InvQty, VolQty, InvCost, VolCost, AmtCost, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @MItemID, @MColorID, ISNULL(@MItemSize, 0), ISNULL(@Factor, 1), ISNULL(@InvQty, 0), ISNULL(@VolQty, 0), ISNULL(@InvCost, 0), ISNULL(@VolCost, 0), ISNULL(@AmtCost, 0), ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionNormScrapTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
    MRowID nvarchar(50) NULL,
    FItemID nvarchar(50) NULL,
    FColorID nvarchar(50) NULL,
    FItemSize int NOT NULL DEFAULT 0,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionNormScrapTmp_Save @SRowID nvarchar(50) = NULL, @FItemID nvarchar(50) = NULL,
    @FColorID nvarchar(50) = NULL, @FItemSize int = NULL, @InvQty decimal(28, 4) = NULL, @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionNormScrapTmp (SessionID, RowID, FItemID, FColorID, FItemSize, InvQty, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @FItemID, @FColorID, ISNULL(@FItemSize, 0), ISNULL(@InvQty, 0), ISNULL(@iRow, 0))
GO
CREATE TABLE PM_tblProductionNormCostTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
    MRowID nvarchar(50) NULL,
    StageID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductionNormCostTmp_Save @SRowID nvarchar(50) = NULL, @StageID nvarchar(50) = NULL,
    @InvQty decimal(28, 4) = NULL, @InvUnit decimal(28, 4) = NULL, @Amount decimal(28, 4) = NULL, @iRow int = NULL,
    @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductionNormCostTmp (SessionID, RowID, StageID, InvQty, InvUnit, Amount, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @StageID, ISNULL(@InvQty, 0), ISNULL(@InvUnit, 0), ISNULL(@Amount, 0), ISNULL(@iRow, 0))
GO
CREATE PROCEDURE PM_spProductionRequired_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @MemoVN nvarchar(500) = NULL, @MemoEG nvarchar(500) = NULL, @ObjectID nvarchar(50) = NULL, @ExecutorID nvarchar(50) = NULL,
    @FactoryID nvarchar(50) = NULL, @ProfileID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @TransID nvarchar(50) = NULL,
    @IsAllowLessZero bit = NULL, @iApp tinyint = NULL, @iStatus tinyint = NULL, @AutomaticText nvarchar(500) = NULL,
    @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL, @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionRequired WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionRequired (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionRequired SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, MemoVN = @MemoVN, MemoEG = @MemoEG,
        ObjectID = @ObjectID, ExecutorID = @ExecutorID, FactoryID = @FactoryID, ProfileID = @ProfileID, BranchID = @BranchID,
        TransID = @TransID, IsAllowLessZero = ISNULL(@IsAllowLessZero, 0), iApp = ISNULL(@iApp, 0), iStatus = ISNULL(@iStatus, 0),
        AutomaticText = @AutomaticText,
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionRequiredF WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionRequiredF (RowID, MRowID, SOMRowID, SODRowID, PPMRowID, PPPRowID, FItemID, FColorID, FItemSize, StoreID, Date1, Date2, Factor, InvQty, VolQty, IsScrap, Remarks, iRow)
    SELECT RowID, @MRowID, SOMRowID, SODRowID, PPMRowID, PPPRowID, FItemID, FColorID, FItemSize, StoreID, Date1, Date2, Factor, InvQty, VolQty, IsScrap, Remarks, iRow FROM PM_tblProductionRequiredFTmp WHERE SessionID = @SessionID AND ISNULL(FItemID, '') <> ''
    DELETE FROM PM_tblProductionRequiredFTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionRequired_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionRequiredF WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionRequired WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE PM_spProductionOrder_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @MemoVN nvarchar(500) = NULL, @MemoEG nvarchar(500) = NULL, @Remarks nvarchar(500) = NULL, @ObjectID nvarchar(50) = NULL,
    @ExecutorID nvarchar(50) = NULL, @FactoryID nvarchar(50) = NULL, @ProfileID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL,
    @TransID nvarchar(50) = NULL, @DevAddress nvarchar(500) = NULL, @DevReceiver nvarchar(250) = NULL,
    @DevShipper nvarchar(250) = NULL, @DevPayment nvarchar(50) = NULL, @IsAllowLessZero bit = NULL, @iApp tinyint = NULL,
    @iStatus tinyint = NULL, @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL,
    @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionOrder WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionOrder (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionOrder SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, MemoVN = @MemoVN, MemoEG = @MemoEG,
        Remarks = @Remarks, ObjectID = @ObjectID, ExecutorID = @ExecutorID, FactoryID = @FactoryID, ProfileID = @ProfileID,
        BranchID = @BranchID, TransID = @TransID, DevAddress = @DevAddress, DevReceiver = @DevReceiver, DevShipper = @DevShipper,
        DevPayment = @DevPayment, IsAllowLessZero = ISNULL(@IsAllowLessZero, 0), iApp = ISNULL(@iApp, 0),
        iStatus = ISNULL(@iStatus, 0), AutomaticText = @AutomaticText,
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionOrderF WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionOrderF (RowID, MRowID, SOMRowID, SODRowID, PPMRowID, PPPRowID, MQMRowID, MQDRowID, FItemID, FColorID, FItemSize, StoreID, Date1, Date2, Factor, ScrapPer, InvQty, VolQty, InvUnit, VolUnit, VATID, BaseAmtBefVAT, BaseAmtVAT, BaseAmtAftVAT, IsScrap, IsWrap, TransType, iGroup1, Remarks, iRow, iLock)
    SELECT RowID, @MRowID, SOMRowID, SODRowID, PPMRowID, PPPRowID, MQMRowID, MQDRowID, FItemID, FColorID, FItemSize, StoreID, Date1, Date2, Factor, ScrapPer, InvQty, VolQty, InvUnit, VolUnit, VATID, BaseAmtBefVAT, BaseAmtVAT, BaseAmtAftVAT, IsScrap, IsWrap, TransType, iGroup1, Remarks, iRow, iLock FROM PM_tblProductionOrderFTmp WHERE SessionID = @SessionID AND ISNULL(FItemID, '') <> ''
    DELETE FROM PM_tblProductionOrderFTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionOrderM WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionOrderM (RowID, MRowID, SOMRowID, PPMRowID, PMFRowID, FItemID, MItemID, MColorID, MItemSize, StoreID, Date1, Date2, Factor, LossPer, InvQty, VolQty, IsWrap, Remarks, iRow)
    SELECT RowID, @MRowID, SOMRowID, PPMRowID, PMFRowID, FItemID, MItemID, MColorID, MItemSize, StoreID, Date1, Date2, Factor, LossPer, InvQty, VolQty, IsWrap, Remarks, iRow FROM PM_tblProductionOrderMTmp WHERE SessionID = @SessionID AND ISNULL(MItemID, '') <> ''
    DELETE FROM PM_tblProductionOrderMTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionOrderJ WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionOrderJ (RowID, MRowID, StageID, Date1, Date2, InvQty, InvUnit, Amount, Remarks, iRow)
    SELECT RowID, @MRowID, StageID, Date1, Date2, InvQty, InvUnit, Amount, Remarks, iRow FROM PM_tblProductionOrderJTmp WHERE SessionID = @SessionID AND ISNULL(StageID, '') <> ''
    DELETE FROM PM_tblProductionOrderJTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionOrder_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionOrderF WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionOrderM WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionOrderJ WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionOrder WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE PM_spProductionFinished_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @MemoVN nvarchar(500) = NULL, @MemoEG nvarchar(500) = NULL, @OrglID nvarchar(10) = NULL, @ObjectID nvarchar(50) = NULL,
    @FactoryID nvarchar(50) = NULL, @PaymentID nvarchar(50) = NULL, @DebtAcctID nvarchar(50) = NULL,
    @VATAcctID nvarchar(50) = NULL, @JobID nvarchar(50) = NULL, @CostID nvarchar(50) = NULL, @ACode1ID nvarchar(50) = NULL,
    @ACode2ID nvarchar(50) = NULL, @ACode3ID nvarchar(50) = NULL, @ACode4ID nvarchar(50) = NULL, @ACode5ID nvarchar(50) = NULL,
    @InvForm nvarchar(50) = NULL, @InvCode nvarchar(50) = NULL, @InvSeri nvarchar(50) = NULL, @InvNo nvarchar(50) = NULL,
    @InvValue decimal(28, 4) = NULL, @InvDate datetime = NULL, @InvName nvarchar(250) = NULL, @InvAddress nvarchar(500) = NULL,
    @TaxCode nvarchar(50) = NULL, @InvRemarks nvarchar(500) = NULL, @InvMode nvarchar(50) = NULL, @ProfileID nvarchar(50) = NULL,
    @BranchID nvarchar(50) = NULL, @TransID nvarchar(50) = NULL, @IRSMRowID nvarchar(50) = NULL, @iData tinyint = NULL,
    @iApp tinyint = NULL, @iStatus tinyint = NULL, @IsOT bit = NULL, @IsNoneVAT bit = NULL, @IsPost bit = NULL,
    @IsFixedCostF bit = NULL, @IsFixedCostM bit = NULL, @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL,
    @iSave tinyint = NULL, @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionFinished WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionFinished (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionFinished SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, MemoVN = @MemoVN, MemoEG = @MemoEG,
        OrglID = @OrglID, ObjectID = @ObjectID, FactoryID = @FactoryID, PaymentID = @PaymentID, DebtAcctID = @DebtAcctID,
        VATAcctID = @VATAcctID, JobID = @JobID, CostID = @CostID, ACode1ID = @ACode1ID, ACode2ID = @ACode2ID, ACode3ID = @ACode3ID,
        ACode4ID = @ACode4ID, ACode5ID = @ACode5ID, InvForm = @InvForm, InvCode = @InvCode, InvSeri = @InvSeri, InvNo = @InvNo,
        InvValue = ISNULL(@InvValue, 0), InvDate = @InvDate, InvName = @InvName, InvAddress = @InvAddress, TaxCode = @TaxCode,
        InvRemarks = @InvRemarks, InvMode = @InvMode, ProfileID = @ProfileID, BranchID = @BranchID, TransID = @TransID,
        IRSMRowID = @IRSMRowID, iData = ISNULL(@iData, 1), iApp = ISNULL(@iApp, 0), iStatus = ISNULL(@iStatus, 0),
        IsOT = ISNULL(@IsOT, 0), IsNoneVAT = ISNULL(@IsNoneVAT, 0), IsPost = ISNULL(@IsPost, 0),
        IsFixedCostF = ISNULL(@IsFixedCostF, 0), IsFixedCostM = ISNULL(@IsFixedCostM, 0), AutomaticText = @AutomaticText,
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionFinishedF WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionFinishedF (RowID, MRowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, PMID, FItemID, FColorID, FItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, CostAmt, InvUnit, VolUnit, VATID, BaseAmtBefVAT, BaseAmtVAT, BaseAmtAftVAT, ExpAcctID, InvAcctID, OffAcctID, IsScrap, IsWrap, IsCost, Remarks, iRow)
    SELECT RowID, @MRowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, PMID, FItemID, FColorID, FItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, CostAmt, InvUnit, VolUnit, VATID, BaseAmtBefVAT, BaseAmtVAT, BaseAmtAftVAT, ExpAcctID, InvAcctID, OffAcctID, IsScrap, IsWrap, IsCost, Remarks, iRow FROM PM_tblProductionFinishedFTmp WHERE SessionID = @SessionID AND ISNULL(FItemID, '') <> ''
    DELETE FROM PM_tblProductionFinishedFTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionFinishedM WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionFinishedM (RowID, MRowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, PFFRowID, MItemID, MColorID, MItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, CostAmt, InvAcctID, OffAcctID, IsWrap, Remarks, iRow)
    SELECT RowID, @MRowID, SOMRowID, PPMRowID, PMMRowID, PMFRowID, PFFRowID, MItemID, MColorID, MItemSize, StoreID, LocationID, Factor, InvQty, VolQty, PkgQty, InvCost, VolCost, CostAmt, InvAcctID, OffAcctID, IsWrap, Remarks, iRow FROM PM_tblProductionFinishedMTmp WHERE SessionID = @SessionID AND ISNULL(MItemID, '') <> ''
    DELETE FROM PM_tblProductionFinishedMTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionFinishedE WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionFinishedE (RowID, MRowID, StageID, EmployeeID, MachineID, InvQty, InvUnit, Amount, Remarks, iRow)
    SELECT RowID, @MRowID, StageID, EmployeeID, MachineID, InvQty, InvUnit, Amount, Remarks, iRow FROM PM_tblProductionFinishedETmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionFinishedETmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionFinished_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionFinishedF WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionFinishedM WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionFinishedE WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionFinished WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
    DELETE FROM DM_tblDebtList WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE PM_spProductionCompared_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @InvNo nvarchar(50) = NULL, @Date1 datetime = NULL, @Date2 datetime = NULL, @MemoVN nvarchar(500) = NULL,
    @MemoEG nvarchar(500) = NULL, @BranchID nvarchar(50) = NULL, @PMMRowID nvarchar(50) = NULL, @TransID nvarchar(50) = NULL,
    @iApp tinyint = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL, @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionCompared WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionCompared (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionCompared SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, InvNo = @InvNo, Date1 = @Date1,
        Date2 = @Date2, MemoVN = @MemoVN, MemoEG = @MemoEG, BranchID = @BranchID, PMMRowID = @PMMRowID, TransID = @TransID,
        AutomaticText = LEFT(@DocumentID, CHARINDEX('-', @DocumentID)), iApp = ISNULL(@iApp, 0),
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionComparedDetail WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionComparedDetail (RowID, MRowID, PMMRowID, ItemID, ColorID, ItemSize, InvQty, InvUnit, BaseAmtBefVAT, VATID, BaseAmtVAT, BaseAmtAftVAT, Remarks, iRow)
    SELECT RowID, @MRowID, PMMRowID, ItemID, ColorID, ItemSize, InvQty, InvUnit, BaseAmtBefVAT, VATID, BaseAmtVAT, BaseAmtAftVAT, Remarks, iRow FROM PM_tblProductionComparedDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM PM_tblProductionComparedDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionCompared_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionComparedDetail WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionCompared WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE PM_spProductionMExport_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @ObjectID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @MemoVN nvarchar(500) = NULL, @TransID nvarchar(50) = NULL,
    @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL, @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionMExport WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionMExport (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionMExport SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, ObjectID = @ObjectID,
        BranchID = @BranchID, MemoVN = @MemoVN, TransID = @TransID, AutomaticText = @AutomaticText,
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionMExportDetail WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionMExportDetail (RowID, MRowID, PMMRowID, PMDRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, VolQty, Remarks, iRow)
    SELECT RowID, @MRowID, PMMRowID, PMDRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, VolQty, Remarks, iRow FROM PM_tblProductionMExportDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM PM_tblProductionMExportDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionMExport_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionMExportDetail WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionMExport WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE PM_spProductionMImport_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @ObjectID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @MemoVN nvarchar(500) = NULL, @TransID nvarchar(50) = NULL,
    @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL, @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionMImport WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionMImport (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionMImport SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, ObjectID = @ObjectID,
        BranchID = @BranchID, MemoVN = @MemoVN, TransID = @TransID, AutomaticText = @AutomaticText,
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionMImportDetail WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionMImportDetail (RowID, MRowID, PMMRowID, PMDRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, VolQty, Remarks, iRow)
    SELECT RowID, @MRowID, PMMRowID, PMDRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, VolQty, Remarks, iRow FROM PM_tblProductionMImportDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM PM_tblProductionMImportDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionMImport_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionMImportDetail WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionMImport WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE PM_spProductionTransfer_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @ObjectID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @MemoVN nvarchar(500) = NULL, @TransID nvarchar(50) = NULL,
    @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL, @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionTransfer WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionTransfer (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionTransfer SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, ObjectID = @ObjectID,
        BranchID = @BranchID, MemoVN = @MemoVN, TransID = @TransID, AutomaticText = @AutomaticText,
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionTransferDetail WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionTransferDetail (RowID, MRowID, PMMRowID, PMFRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, Remarks, iRow)
    SELECT RowID, @MRowID, PMMRowID, PMFRowID, ItemID, ColorID, ItemSize, StoreID, InvQty, Remarks, iRow FROM PM_tblProductionTransferDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM PM_tblProductionTransferDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionTransfer_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionTransferDetail WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionTransfer WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE PM_spProductionMaterial_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @MemoVN nvarchar(500) = NULL, @MemoEG nvarchar(500) = NULL, @ObjectID nvarchar(50) = NULL, @ExecutorID nvarchar(50) = NULL,
    @ProfileID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @TransID nvarchar(50) = NULL, @iApp tinyint = NULL,
    @iStatus tinyint = NULL, @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL,
    @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionMaterial WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionMaterial (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionMaterial SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, MemoVN = @MemoVN, MemoEG = @MemoEG,
        ObjectID = @ObjectID, ExecutorID = @ExecutorID, ProfileID = @ProfileID, BranchID = @BranchID, TransID = @TransID,
        iApp = ISNULL(@iApp, 0), iStatus = ISNULL(@iStatus, 0), AutomaticText = @AutomaticText,
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionMaterialF WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionMaterialF (RowID, MRowID, SOMRowID, SODRowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQty, VolQty, Remarks, iRow)
    SELECT RowID, @MRowID, SOMRowID, SODRowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQty, VolQty, Remarks, iRow FROM PM_tblProductionMaterialFTmp WHERE SessionID = @SessionID AND ISNULL(FItemID, '') <> ''
    DELETE FROM PM_tblProductionMaterialFTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionMaterialP WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionMaterialP (RowID, MRowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQtyRQ, VolQtyRQ, InvQtyBA, VolQtyBA, InvQtyRS, VolQtyRS, InvQty, VolQty, iRow)
    SELECT RowID, @MRowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQtyRQ, VolQtyRQ, InvQtyBA, VolQtyBA, InvQtyRS, VolQtyRS, InvQty, VolQty, iRow FROM PM_tblProductionMaterialPTmp WHERE SessionID = @SessionID AND ISNULL(FItemID, '') <> ''
    DELETE FROM PM_tblProductionMaterialPTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionMaterialM WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionMaterialM (RowID, MRowID, MItemID, MColorID, MItemSize, Date1, Date2, Factor, InvQtyDM, VolQtyDM, InvQtyBA, VolQtyBA, InvQty, VolQty, iRow)
    SELECT RowID, @MRowID, MItemID, MColorID, MItemSize, Date1, Date2, Factor, InvQtyDM, VolQtyDM, InvQtyBA, VolQtyBA, InvQty, VolQty, iRow FROM PM_tblProductionMaterialMTmp WHERE SessionID = @SessionID AND ISNULL(MItemID, '') <> ''
    DELETE FROM PM_tblProductionMaterialMTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionMaterial_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionMaterialF WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionMaterialP WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionMaterialM WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionMaterial WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE PM_spProductionPlan_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @MemoVN nvarchar(500) = NULL, @MemoEG nvarchar(500) = NULL, @ObjectID nvarchar(50) = NULL, @ExecutorID nvarchar(50) = NULL,
    @ProfileID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @TransID nvarchar(50) = NULL, @iApp tinyint = NULL,
    @iStatus tinyint = NULL, @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL,
    @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionPlan WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionPlan (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionPlan SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, MemoVN = @MemoVN, MemoEG = @MemoEG,
        ObjectID = @ObjectID, ExecutorID = @ExecutorID, ProfileID = @ProfileID, BranchID = @BranchID, TransID = @TransID,
        iApp = ISNULL(@iApp, 0), iStatus = ISNULL(@iStatus, 0), AutomaticText = @AutomaticText,
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionPlanF WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionPlanF (RowID, MRowID, SOMRowID, SODRowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQty, VolQty, Remarks, iRow)
    SELECT RowID, @MRowID, SOMRowID, SODRowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQty, VolQty, Remarks, iRow FROM PM_tblProductionPlanFTmp WHERE SessionID = @SessionID AND ISNULL(FItemID, '') <> ''
    DELETE FROM PM_tblProductionPlanFTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionPlanP WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionPlanP (RowID, MRowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQtyRQ, VolQtyRQ, InvQtyBA, VolQtyBA, InvQtyRS, VolQtyRS, InvQty, VolQty, iRow)
    SELECT RowID, @MRowID, FItemID, FColorID, FItemSize, Date1, Date2, Factor, InvQtyRQ, VolQtyRQ, InvQtyBA, VolQtyBA, InvQtyRS, VolQtyRS, InvQty, VolQty, iRow FROM PM_tblProductionPlanPTmp WHERE SessionID = @SessionID AND ISNULL(FItemID, '') <> ''
    DELETE FROM PM_tblProductionPlanPTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionPlanM WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionPlanM (RowID, MRowID, MItemID, MColorID, MItemSize, Date1, Date2, Factor, InvQty, VolQty, iRow)
    SELECT RowID, @MRowID, MItemID, MColorID, MItemSize, Date1, Date2, Factor, InvQty, VolQty, iRow FROM PM_tblProductionPlanMTmp WHERE SessionID = @SessionID AND ISNULL(MItemID, '') <> ''
    DELETE FROM PM_tblProductionPlanMTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionPlan_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionPlanF WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionPlanP WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionPlanM WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionPlan WHERE MRowID = @MRowID
END
GO
CREATE PROCEDURE PM_spProductionNorm_Save @MRowID nvarchar(50), @FItemID nvarchar(50) = NULL, @FColorID nvarchar(50) = NULL,
    @FItemSize int = NULL, @Factor1 decimal(28, 6) = NULL, @Factor2 decimal(28, 6) = NULL, @ScrapPer decimal(28, 4) = NULL,
    @MemoVN nvarchar(500) = NULL, @MemoEG nvarchar(500) = NULL, @Remarks nvarchar(500) = NULL, @TransID nvarchar(50) = NULL,
    @iApp tinyint = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL, @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionNorm WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionNorm (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionNorm SET FItemID = @FItemID, FColorID = @FColorID, FItemSize = ISNULL(@FItemSize, 0),
        Factor1 = ISNULL(@Factor1, 1), Factor2 = ISNULL(@Factor2, 1), ScrapPer = ISNULL(@ScrapPer, 0), MemoVN = @MemoVN,
        MemoEG = @MemoEG, Remarks = @Remarks, TransID = @TransID, iApp = ISNULL(@iApp, 0), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionNormMaterial WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionNormMaterial (RowID, MRowID, MItemID, MColorID, MItemSize, Factor, InvQty, VolQty, InvCost, VolCost, AmtCost, iRow)
    SELECT RowID, @MRowID, MItemID, MColorID, MItemSize, Factor, InvQty, VolQty, InvCost, VolCost, AmtCost, iRow FROM PM_tblProductionNormMaterialTmp WHERE SessionID = @SessionID AND ISNULL(MItemID, '') <> ''
    DELETE FROM PM_tblProductionNormMaterialTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionNormScrap WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionNormScrap (RowID, MRowID, FItemID, FColorID, FItemSize, InvQty, iRow)
    SELECT RowID, @MRowID, FItemID, FColorID, FItemSize, InvQty, iRow FROM PM_tblProductionNormScrapTmp WHERE SessionID = @SessionID AND ISNULL(FItemID, '') <> ''
    DELETE FROM PM_tblProductionNormScrapTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductionNormCost WHERE MRowID = @MRowID
    INSERT INTO PM_tblProductionNormCost (RowID, MRowID, StageID, InvQty, InvUnit, Amount, iRow)
    SELECT RowID, @MRowID, StageID, InvQty, InvUnit, Amount, iRow FROM PM_tblProductionNormCostTmp WHERE SessionID = @SessionID AND ISNULL(StageID, '') <> ''
    DELETE FROM PM_tblProductionNormCostTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE PM_spProductionNorm_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionNormMaterial WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionNormScrap WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionNormCost WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionNorm WHERE MRowID = @MRowID
END
GO
-- Lines picked on a dialog and staged under @SessionID, handed back to the screen as new lines of the document,
-- with the item's name, units and switches (orders: from sales orders, plans, requests or the item list).
CREATE PROCEDURE PM_spProductionOrderF_SO @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, T.SOMRowID, T.SODRowID, T.PPMRowID, T.PPPRowID, T.MQMRowID, T.MQDRowID, T.FItemID, T.FColorID, T.FItemSize,
        T.StoreID, T.Date1, T.Date2, T.Factor, T.ScrapPer, T.InvQty, T.VolQty, T.InvUnit, T.VolUnit, T.VATID, T.BaseAmtBefVAT, T.BaseAmtVAT,
        T.BaseAmtAftVAT, T.IsScrap, T.IsWrap, T.TransType, T.iGroup1, T.Remarks, T.iRow, 0 AS iLock, I.ItemName, I.InvUMID, I.VolUMID, I.iItem,
        I.IsColor, I.IsSize, I.IsFixedFactor, T.InvQty AS InvQtyRM, T.InvQty AS InvQtyRQ
    FROM PM_tblProductionOrderFTmp T LEFT JOIN CF_tblItemList I ON I.ItemID = T.FItemID WHERE (T.SessionID = @SessionID) ORDER BY T.iRow
GO
CREATE PROCEDURE PM_spProductionOrderF_PP @SessionID nvarchar(50)
AS
    EXEC PM_spProductionOrderF_SO @SessionID
GO
CREATE PROCEDURE PM_spProductionOrderF_MQ @SessionID nvarchar(50)
AS
    EXEC PM_spProductionOrderF_SO @SessionID
GO
-- The items ticked on the item list (AP_tblItemList under @SessionID) as product lines, with what a typed line starts with:
-- no source order, today's dates, no price, amount or VAT, and no colour where the picker gives ZZZ (none).
CREATE PROCEDURE PM_spProductionOrderF_CFI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, '' AS SOMRowID, '' AS SODRowID, '' AS PPMRowID, '' AS PPPRowID, '' AS MQMRowID, '' AS MQDRowID,
        L.ItemID AS FItemID, CASE WHEN L.ColorID = 'ZZZ' THEN '' ELSE L.ColorID END AS FColorID, L.ItemSize AS FItemSize, L.StoreID,
        CONVERT(datetime, CONVERT(date, GETDATE())) AS Date1, CONVERT(datetime, CONVERT(date, GETDATE())) AS Date2, CONVERT(decimal(28, 6), 1) AS Factor,
        CONVERT(decimal(28, 4), 0) AS ScrapPer, L.InvQty, L.VolQty, CONVERT(decimal(28, 4), 0) AS InvUnit, CONVERT(decimal(28, 4), 0) AS VolUnit, '' AS VATID,
        CONVERT(decimal(28, 4), 0) AS BaseAmtBefVAT, CONVERT(decimal(28, 4), 0) AS BaseAmtVAT, CONVERT(decimal(28, 4), 0) AS BaseAmtAftVAT, '' AS Remarks, CONVERT(bit, 0) AS IsScrap, CONVERT(bit, 0) AS IsWrap, 0 AS TransType, 1 AS iGroup1, L.RowID AS iRow, 0 AS iLock,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM AP_tblItemList L LEFT JOIN CF_tblItemList I ON I.ItemID = L.ItemID WHERE (L.SessionID = @SessionID) ORDER BY L.RowID
GO
-- The open lines of the sales order numbered @SOID (pick list OM_frmProcessingOrderSO): what is ordered less what orders
-- of production already took.
CREATE PROCEDURE PM_spProductionOrderF_SOCalc @SOID nvarchar(50), @BranchID nvarchar(50) = '', @ObjectID nvarchar(50) = ''
AS
    SELECT CONVERT(bit, 0) AS Selected, D.MRowID AS SOMRowID, D.RowID AS SODRowID, '' AS PPMRowID, '' AS PPPRowID, G.DocumentID AS SOID,
        D.ItemID AS FItemID, D.ColorID AS FColorID, D.ItemSize AS FItemSize, D.StoreID, D.Date1, D.Date2, D.Factor,
        D.InvQty - ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F WHERE F.SODRowID = D.RowID), 0) AS InvQty,
        D.VolQty - ISNULL((SELECT SUM(F.VolQty) FROM PM_tblProductionOrderF F WHERE F.SODRowID = D.RowID), 0) AS VolQty,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM SI_tblSellingOrder G INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (G.DocumentID = @SOID) AND (ISNULL(@BranchID, '') = '' OR G.BranchID LIKE @BranchID)
        AND (ISNULL(@ObjectID, '') = '' OR G.CusObjectID LIKE @ObjectID)
    ORDER BY D.iRow
GO
-- The products of the production plan numbered @PPID not yet ordered.
CREATE PROCEDURE PM_spProductionOrderF_PPCalc @PPID nvarchar(50), @BranchID nvarchar(50) = '', @ObjectID nvarchar(50) = ''
AS
    SELECT CONVERT(bit, 0) AS Selected, D.SOMRowID, D.SODRowID, D.MRowID AS PPMRowID, D.RowID AS PPPRowID, G.DocumentID AS PPID,
        D.FItemID, D.FColorID, D.FItemSize, '' AS StoreID, D.Date1, D.Date2, D.Factor,
        D.InvQty - ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F WHERE F.PPPRowID = D.RowID), 0) AS InvQty,
        D.VolQty - ISNULL((SELECT SUM(F.VolQty) FROM PM_tblProductionOrderF F WHERE F.PPPRowID = D.RowID), 0) AS VolQty,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionPlan G INNER JOIN PM_tblProductionPlanF D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID
    WHERE (G.DocumentID = @PPID) AND (ISNULL(@BranchID, '') = '' OR G.BranchID LIKE @BranchID)
    ORDER BY D.iRow
GO
-- The sales order's lines still without a production plan (the master plan's pick list).
CREATE PROCEDURE PM_spProductionOrderF_SMPCalc @SOID nvarchar(50), @BranchID nvarchar(50) = '', @ObjectID nvarchar(50) = ''
AS
    EXEC PM_spProductionOrderF_SOCalc @SOID, @BranchID, @ObjectID
GO
-- The products of the production (or processing) request numbered @MQID not yet ordered.
CREATE PROCEDURE PM_spProductionOrderF_MQCalc @MQID nvarchar(50), @TransID nvarchar(50) = 'MQ'
AS
    SELECT CONVERT(bit, 0) AS Selected, D.SOMRowID, D.SODRowID, D.PPMRowID, D.PPPRowID, D.MRowID AS MQMRowID, D.RowID AS MQDRowID,
        D.FItemID, D.FColorID, D.FItemSize, D.StoreID, D.Date1, D.Date2, D.Factor, D.IsScrap,
        D.InvQty - ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F WHERE F.MQDRowID = D.RowID), 0) AS InvQty,
        D.VolQty - ISNULL((SELECT SUM(F.VolQty) FROM PM_tblProductionOrderF F WHERE F.MQDRowID = D.RowID), 0) AS VolQty,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionRequired G INNER JOIN PM_tblProductionRequiredF D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID
    WHERE (G.DocumentID = @MQID) ORDER BY D.iRow
GO
-- Every product line of the production plan numbered @PPID, as the order's lines.
CREATE PROCEDURE PM_spProductionOrderF_PPID @PPID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, D.SOMRowID, D.SODRowID, D.MRowID AS PPMRowID, D.RowID AS PPPRowID, D.FItemID, D.FColorID, D.FItemSize,
        D.Date1, D.Date2, D.Factor, CONVERT(decimal(28, 4), 0) AS ScrapPer, D.InvQty, D.VolQty, CONVERT(bit, 0) AS IsScrap, CONVERT(bit, 0) AS IsWrap,
        0 AS TransType, 1 AS iGroup1, D.iRow, 0 AS iLock, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionPlan G INNER JOIN PM_tblProductionPlanF D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID
    WHERE (G.DocumentID = @PPID) ORDER BY D.iRow
GO
-- Products whose ordered quantity (the staged lines with the other orders of the same plan line) passes the plan's.
CREATE PROCEDURE PM_spProductionOrderF_OverPP @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT P.FItemID AS ItemID, I.ItemName, P.InvQty AS InvQtyPP,
        SUM(T.InvQty) + ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F WHERE F.PPPRowID = P.RowID AND F.MRowID <> @MRowID), 0) AS InvQtyPM
    FROM PM_tblProductionOrderFTmp T INNER JOIN PM_tblProductionPlanF P ON P.RowID = T.PPPRowID LEFT JOIN CF_tblItemList I ON I.ItemID = P.FItemID
    WHERE (T.SessionID = @SessionID)
    GROUP BY P.RowID, P.FItemID, I.ItemName, P.InvQty
    HAVING SUM(T.InvQty) + ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionOrderF F WHERE F.PPPRowID = P.RowID AND F.MRowID <> @MRowID), 0)
        > P.InvQty * (1 + (SELECT TOP 1 IsDenyPMOverPP FROM PM_tblSetup WHERE IsActive = 1) / 100)
GO
-- The materials of the staged product lines by their norm (the product's newest unlocked norm of its colour or of
-- every colour; a norm's quantities are for Factor1 products).
CREATE PROCEDURE PM_spProductionOrderM_Calc @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, T.SOMRowID, T.PPMRowID, T.RowID AS PMFRowID, T.FItemID, M.MItemID, ISNULL(M.MColorID, '') AS MColorID, M.MItemSize, ISNULL(I.StoreID, '') AS StoreID,
        T.Date1, T.Date2, M.Factor, CONVERT(decimal(28, 4), 0) AS LossPer, T.InvQty * M.InvQty / N.Factor1 AS InvQty,
        T.InvQty * M.VolQty / N.Factor1 AS VolQty, CONVERT(bit, 0) AS IsWrap, '' AS Remarks, T.iRow * 1000 + M.iRow AS iRow,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, CONVERT(decimal(28, 4), 0) AS InvQtyRM,
        CONVERT(decimal(28, 4), 0) AS InvQtyEX
    FROM PM_tblProductionOrderFTmp T INNER JOIN PM_tblProductionNorm N ON N.MRowID = (SELECT TOP 1 X.MRowID FROM PM_tblProductionNorm X
            WHERE X.FItemID = T.FItemID AND X.FItemSize = T.FItemSize AND ISNULL(X.FColorID, '') IN ('', ISNULL(T.FColorID, '')) AND X.IsLocked = 0
            ORDER BY X.FColorID DESC, X.iApp DESC, X.CreatedDate DESC)
        INNER JOIN PM_tblProductionNormMaterial M ON M.MRowID = N.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE (T.SessionID = @SessionID) ORDER BY T.iRow, M.iRow
GO
-- The stage costs of the staged product lines by their norm.
CREATE PROCEDURE PM_spProductionOrderJ_Calc @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, C.StageID, S.StageName, MIN(T.Date1) AS Date1, MAX(T.Date2) AS Date2, SUM(T.InvQty * C.InvQty / N.Factor1) AS InvQty,
        C.InvUnit, SUM(T.InvQty * C.Amount / N.Factor1) AS Amount, '' AS Remarks, MIN(C.iRow) AS iRow
    FROM PM_tblProductionOrderFTmp T INNER JOIN PM_tblProductionNorm N ON N.MRowID = (SELECT TOP 1 X.MRowID FROM PM_tblProductionNorm X
            WHERE X.FItemID = T.FItemID AND X.FItemSize = T.FItemSize AND ISNULL(X.FColorID, '') IN ('', ISNULL(T.FColorID, '')) AND X.IsLocked = 0
            ORDER BY X.FColorID DESC, X.iApp DESC, X.CreatedDate DESC)
        INNER JOIN PM_tblProductionNormCost C ON C.MRowID = N.MRowID LEFT JOIN CF_tblStageList S ON S.StageID = C.StageID
    WHERE (T.SessionID = @SessionID) GROUP BY C.StageID, S.StageName, C.InvUnit ORDER BY MIN(C.iRow)
GO
-- The norm's materials for the products staged by the BOM dialog (OM_frmProcessingOrderBOM).
CREATE PROCEDURE PM_spProductionOrderM_CFI @SessionID nvarchar(50)
AS
    EXEC PM_spProductionOrderM_Calc @SessionID
GO
-- How many issues, returns and receipts use the order: a used order cannot be deleted.
CREATE PROCEDURE PM_spProductionOrder_Locked @MRowID nvarchar(50)
AS
    SELECT (SELECT COUNT(*) FROM PM_tblProductionMExportDetail WHERE PMMRowID = @MRowID)
        + (SELECT COUNT(*) FROM PM_tblProductionFinishedF WHERE PMMRowID = @MRowID) AS iCount
GO
CREATE PROCEDURE PM_spProductionOrder_Status @MRowID nvarchar(50), @iStatus tinyint
AS
    UPDATE PM_tblProductionOrder SET iStatus = @iStatus, IsClosed = CASE WHEN @iStatus = 9 THEN 1 ELSE 0 END WHERE MRowID = @MRowID
GO
-- How many orders use the plan.
CREATE PROCEDURE PM_spProductionPlan_Locked @MRowID nvarchar(50)
AS
    SELECT COUNT(*) AS iCount FROM PM_tblProductionOrderF WHERE PPMRowID = @MRowID
GO
-- Requests: lines picked from sales orders (staged as order lines), and the lines of a production plan.
CREATE PROCEDURE PM_spProductionRequiredF_SO @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, T.SOMRowID, T.SODRowID, T.PPMRowID, T.PPPRowID, T.FItemID, T.FColorID, T.FItemSize, T.StoreID, T.Date1, T.Date2,
        T.Factor, T.InvQty, T.VolQty, T.IsScrap, T.Remarks, T.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionOrderFTmp T LEFT JOIN CF_tblItemList I ON I.ItemID = T.FItemID WHERE (T.SessionID = @SessionID) ORDER BY T.iRow
GO
CREATE PROCEDURE PM_spProductionRequiredF_PPID @PPID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, D.SOMRowID, D.SODRowID, D.MRowID AS PPMRowID, D.RowID AS PPPRowID, D.FItemID, D.FColorID, D.FItemSize, '' AS StoreID,
        D.Date1, D.Date2, D.Factor, D.InvQty, D.VolQty, CONVERT(bit, 0) AS IsScrap, D.Remarks, D.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem,
        I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionPlan G INNER JOIN PM_tblProductionPlanF D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID
    WHERE (G.DocumentID = @PPID) ORDER BY D.iRow
GO
-- Request lines whose quantity (with the other requests of the same plan line) passes the plan's.
CREATE PROCEDURE PM_spProductionRequiredF_OverPP @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT P.FItemID AS ItemID, I.ItemName, P.InvQty AS InvQtyPP,
        SUM(T.InvQty) + ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionRequiredF F WHERE F.PPPRowID = P.RowID AND F.MRowID <> @MRowID), 0) AS InvQtyMQ
    FROM PM_tblProductionRequiredFTmp T INNER JOIN PM_tblProductionPlanF P ON P.RowID = T.PPPRowID LEFT JOIN CF_tblItemList I ON I.ItemID = P.FItemID
    WHERE (T.SessionID = @SessionID)
    GROUP BY P.RowID, P.FItemID, I.ItemName, P.InvQty
    HAVING SUM(T.InvQty) + ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionRequiredF F WHERE F.PPPRowID = P.RowID AND F.MRowID <> @MRowID), 0) > P.InvQty
GO
-- Plans (PP) and material plans (PB): products picked from sales orders, the quantities per product (required,
-- on hand, reserved) and the materials of what is to be made by the norms.
CREATE PROCEDURE PM_spProductionPlanF_OverSO @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT D.ItemID, I.ItemName, D.InvQty AS InvQtySO,
        SUM(T.InvQty) + ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionPlanF F WHERE F.SODRowID = D.RowID AND F.MRowID <> @MRowID), 0) AS InvQtyPP
    FROM PM_tblProductionPlanFTmp T INNER JOIN SI_tblSellingOrderDetail D ON D.RowID = T.SODRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (T.SessionID = @SessionID)
    GROUP BY D.RowID, D.ItemID, I.ItemName, D.InvQty
    HAVING SUM(T.InvQty) + ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionPlanF F WHERE F.SODRowID = D.RowID AND F.MRowID <> @MRowID), 0)
        > D.InvQty * (1 + (SELECT TOP 1 IsDenyPPOverSO FROM PM_tblSetup WHERE IsActive = 1) / 100)
GO
CREATE PROCEDURE PM_spProductionMaterialF_OverSO @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT D.ItemID, I.ItemName, D.InvQty AS InvQtySO,
        SUM(T.InvQty) + ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionMaterialF F WHERE F.SODRowID = D.RowID AND F.MRowID <> @MRowID), 0) AS InvQtyPB
    FROM PM_tblProductionMaterialFTmp T INNER JOIN SI_tblSellingOrderDetail D ON D.RowID = T.SODRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (T.SessionID = @SessionID)
    GROUP BY D.RowID, D.ItemID, I.ItemName, D.InvQty
    HAVING SUM(T.InvQty) + ISNULL((SELECT SUM(F.InvQty) FROM PM_tblProductionMaterialF F WHERE F.SODRowID = D.RowID AND F.MRowID <> @MRowID), 0)
        > D.InvQty * (1 + (SELECT TOP 1 IsDenyPPOverSO FROM PM_tblSetup WHERE IsActive = 1) / 100)
GO
CREATE PROCEDURE PM_spProductionMaterialF_SO @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, T.SOMRowID, T.SODRowID, T.FItemID, T.FColorID, T.FItemSize, T.Date1, T.Date2, T.Factor, T.InvQty, T.VolQty,
        T.Remarks, T.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionOrderFTmp T LEFT JOIN CF_tblItemList I ON I.ItemID = T.FItemID WHERE (T.SessionID = @SessionID) ORDER BY T.iRow
GO
CREATE PROCEDURE PM_spProductionMaterialF_SOID @SOID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, D.MRowID AS SOMRowID, D.RowID AS SODRowID, D.ItemID AS FItemID, D.ColorID AS FColorID, D.ItemSize AS FItemSize,
        D.Date1, D.Date2, D.Factor, D.InvQty, D.VolQty, '' AS Remarks, D.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize,
        I.IsFixedFactor
    FROM SI_tblSellingOrder G INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (G.DocumentID = @SOID) ORDER BY D.iRow
GO
-- The products of the staged product lines (F), one line per item, colour and size, with the quantity required.
CREATE PROCEDURE PM_spProductionPlanP_Calc @SessionID nvarchar(50), @MRowID nvarchar(50) = ''
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, T.FItemID, ISNULL(T.FColorID, '') AS FColorID, T.FItemSize, MIN(T.Date1) AS Date1, MAX(T.Date2) AS Date2, MAX(T.Factor) AS Factor,
        SUM(T.InvQty) AS InvQtyRQ, SUM(T.VolQty) AS VolQtyRQ, CONVERT(decimal(28, 4), 0) AS InvQtyBA, CONVERT(decimal(28, 4), 0) AS VolQtyBA,
        CONVERT(decimal(28, 4), 0) AS InvQtyRS, CONVERT(decimal(28, 4), 0) AS VolQtyRS, SUM(T.InvQty) AS InvQty, SUM(T.VolQty) AS VolQty,
        MIN(T.iRow) AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionPlanFTmp T LEFT JOIN CF_tblItemList I ON I.ItemID = T.FItemID WHERE (T.SessionID = @SessionID) AND (ISNULL(T.FItemID, '') <> '')
    GROUP BY T.FItemID, T.FColorID, T.FItemSize, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    ORDER BY MIN(T.iRow)
GO
CREATE PROCEDURE PM_spProductionMaterialP_Calc @SessionID nvarchar(50), @MRowID nvarchar(50) = ''
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, T.FItemID, ISNULL(T.FColorID, '') AS FColorID, T.FItemSize, MIN(T.Date1) AS Date1, MAX(T.Date2) AS Date2, MAX(T.Factor) AS Factor,
        SUM(T.InvQty) AS InvQtyRQ, SUM(T.VolQty) AS VolQtyRQ, CONVERT(decimal(28, 4), 0) AS InvQtyBA, CONVERT(decimal(28, 4), 0) AS VolQtyBA,
        CONVERT(decimal(28, 4), 0) AS InvQtyRS, CONVERT(decimal(28, 4), 0) AS VolQtyRS, SUM(T.InvQty) AS InvQty, SUM(T.VolQty) AS VolQty,
        MIN(T.iRow) AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionMaterialFTmp T LEFT JOIN CF_tblItemList I ON I.ItemID = T.FItemID WHERE (T.SessionID = @SessionID) AND (ISNULL(T.FItemID, '') <> '')
    GROUP BY T.FItemID, T.FColorID, T.FItemSize, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    ORDER BY MIN(T.iRow)
GO
-- The stock on hand (IV_vwInventoryMove) of the items listed under @SessionID, less what the other open plans
-- (PP or PB) of the branch already reserved: InvQtyAV.
CREATE PROCEDURE PM_spProductionPlanP_BA @SessionID nvarchar(50), @BranchID nvarchar(50) = '', @PPMRowID nvarchar(50) = ''
AS
    SELECT L.ItemID, ISNULL(L.ColorID, '') AS ColorID, L.ItemSize,
        ISNULL((SELECT SUM(V.InvQty) FROM IV_vwInventoryMove V WHERE V.ItemID = L.ItemID AND V.ColorID = ISNULL(L.ColorID, '')
            AND V.ItemSize = CONVERT(nvarchar(50), L.ItemSize) AND (ISNULL(@BranchID, '') = '' OR V.BranchID LIKE @BranchID)), 0)
        - ISNULL((SELECT SUM(P.InvQtyRS) FROM PM_tblProductionPlanP P INNER JOIN PM_tblProductionPlan G ON G.MRowID = P.MRowID
            WHERE P.FItemID = L.ItemID AND ISNULL(P.FColorID, '') = ISNULL(L.ColorID, '') AND P.FItemSize = L.ItemSize AND G.IsClosed = 0
            AND G.MRowID <> ISNULL(@PPMRowID, '')), 0) AS InvQtyAV
    FROM (SELECT ItemID, ColorID, ItemSize FROM AP_tblItemList WHERE SessionID = @SessionID GROUP BY ItemID, ColorID, ItemSize) L
GO
CREATE PROCEDURE PM_spProductionMaterialP_BA @SessionID nvarchar(50), @BranchID nvarchar(50) = '', @PBMRowID nvarchar(50) = ''
AS
    SELECT L.ItemID, ISNULL(L.ColorID, '') AS ColorID, L.ItemSize,
        ISNULL((SELECT SUM(V.InvQty) FROM IV_vwInventoryMove V WHERE V.ItemID = L.ItemID AND V.ColorID = ISNULL(L.ColorID, '')
            AND V.ItemSize = CONVERT(nvarchar(50), L.ItemSize) AND (ISNULL(@BranchID, '') = '' OR V.BranchID LIKE @BranchID)), 0)
        - ISNULL((SELECT SUM(P.InvQtyRS) FROM PM_tblProductionMaterialP P INNER JOIN PM_tblProductionMaterial G ON G.MRowID = P.MRowID
            WHERE P.FItemID = L.ItemID AND ISNULL(P.FColorID, '') = ISNULL(L.ColorID, '') AND P.FItemSize = L.ItemSize AND G.IsClosed = 0
            AND G.MRowID <> ISNULL(@PBMRowID, '')), 0) AS InvQtyAV
    FROM (SELECT ItemID, ColorID, ItemSize FROM AP_tblItemList WHERE SessionID = @SessionID GROUP BY ItemID, ColorID, ItemSize) L
GO
CREATE PROCEDURE PM_spProductionMaterialM_BA @SessionID nvarchar(50), @BranchID nvarchar(50) = '', @PBMRowID nvarchar(50) = ''
AS
    SELECT L.ItemID, ISNULL(L.ColorID, '') AS ColorID, L.ItemSize,
        ISNULL((SELECT SUM(V.InvQty) FROM IV_vwInventoryMove V WHERE V.ItemID = L.ItemID AND V.ColorID = ISNULL(L.ColorID, '')
            AND V.ItemSize = CONVERT(nvarchar(50), L.ItemSize) AND (ISNULL(@BranchID, '') = '' OR V.BranchID LIKE @BranchID)), 0)
        - ISNULL((SELECT SUM(M.InvQtyBA) FROM PM_tblProductionMaterialM M INNER JOIN PM_tblProductionMaterial G ON G.MRowID = M.MRowID
            WHERE M.MItemID = L.ItemID AND ISNULL(M.MColorID, '') = ISNULL(L.ColorID, '') AND M.MItemSize = L.ItemSize AND G.IsClosed = 0
            AND G.MRowID <> ISNULL(@PBMRowID, '')), 0) AS InvQtyAV
    FROM (SELECT ItemID, ColorID, ItemSize FROM AP_tblItemList WHERE SessionID = @SessionID GROUP BY ItemID, ColorID, ItemSize) L
GO
-- What each item listed under @SessionID reserves: the quantity on hand handed to it (InvQtyRS).
CREATE PROCEDURE PM_spProductionPlanP_RS @SessionID nvarchar(50)
AS
    SELECT ItemID, ISNULL(ColorID, '') AS ColorID, ItemSize, SUM(InvQty) AS InvQtyRS FROM AP_tblItemList WHERE SessionID = @SessionID
    GROUP BY ItemID, ISNULL(ColorID, ''), ItemSize
GO
CREATE PROCEDURE PM_spProductionMaterialP_RS @SessionID nvarchar(50)
AS
    EXEC PM_spProductionPlanP_RS @SessionID
GO
-- The materials of the staged product quantities (P: what is still to be made) by the products' norms.
CREATE PROCEDURE PM_spProductionPlanM_Calc @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, M.MItemID, M.MColorID, M.MItemSize, MIN(T.Date1) AS Date1, MAX(T.Date2) AS Date2, MAX(M.Factor) AS Factor,
        SUM(T.InvQty * M.InvQty / N.Factor1) AS InvQty, SUM(T.InvQty * M.VolQty / N.Factor1) AS VolQty, MIN(M.iRow) AS iRow,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionPlanPTmp T INNER JOIN PM_tblProductionNorm N ON N.MRowID = (SELECT TOP 1 X.MRowID FROM PM_tblProductionNorm X
            WHERE X.FItemID = T.FItemID AND X.FItemSize = T.FItemSize AND ISNULL(X.FColorID, '') IN ('', ISNULL(T.FColorID, '')) AND X.IsLocked = 0
            ORDER BY X.FColorID DESC, X.iApp DESC, X.CreatedDate DESC)
        INNER JOIN PM_tblProductionNormMaterial M ON M.MRowID = N.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE (T.SessionID = @SessionID)
    GROUP BY M.MItemID, M.MColorID, M.MItemSize, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    ORDER BY MIN(M.iRow)
GO
CREATE PROCEDURE PM_spProductionMaterialM_Calc @SessionID nvarchar(50), @MRowID nvarchar(50) = ''
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, M.MItemID, ISNULL(M.MColorID, '') AS MColorID, M.MItemSize, MIN(T.Date1) AS Date1, MAX(T.Date2) AS Date2, MAX(M.Factor) AS Factor,
        SUM(T.InvQty * M.InvQty / N.Factor1) AS InvQtyDM, SUM(T.InvQty * M.VolQty / N.Factor1) AS VolQtyDM,
        CONVERT(decimal(28, 4), 0) AS InvQtyBA, CONVERT(decimal(28, 4), 0) AS VolQtyBA,
        SUM(T.InvQty * M.InvQty / N.Factor1) AS InvQty, SUM(T.InvQty * M.VolQty / N.Factor1) AS VolQty, MIN(M.iRow) AS iRow,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionMaterialPTmp T INNER JOIN PM_tblProductionNorm N ON N.MRowID = (SELECT TOP 1 X.MRowID FROM PM_tblProductionNorm X
            WHERE X.FItemID = T.FItemID AND X.FItemSize = T.FItemSize AND ISNULL(X.FColorID, '') IN ('', ISNULL(T.FColorID, '')) AND X.IsLocked = 0
            ORDER BY X.FColorID DESC, X.iApp DESC, X.CreatedDate DESC)
        INNER JOIN PM_tblProductionNormMaterial M ON M.MRowID = N.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE (T.SessionID = @SessionID)
    GROUP BY M.MItemID, M.MColorID, M.MItemSize, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    ORDER BY MIN(M.iRow)
GO
-- Finished goods (PF, OF) and returns (OT): product lines from order lines picked (staged as order lines under their
-- own RowID) or from a whole order, what is left to receive of each; the materials they used by the order's materials.
CREATE PROCEDURE PM_spProductionFinishedF_PM @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, F.SOMRowID, F.PPMRowID, F.MRowID AS PMMRowID, F.RowID AS PMFRowID, G.DocumentID AS PMID, F.FItemID, F.FColorID,
        F.FItemSize, ISNULL(NULLIF(T.StoreID, ''), F.StoreID) AS StoreID, F.Factor, T.InvQty, T.VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty,
        F.InvUnit AS InvCost, F.VolUnit AS VolCost, T.InvQty * F.InvUnit AS CostAmt, F.InvUnit, F.VolUnit, F.VATID,
        T.InvQty * F.InvUnit AS BaseAmtBefVAT, CONVERT(decimal(28, 4), 0) AS BaseAmtVAT, F.IsScrap, F.IsWrap, CONVERT(bit, 0) AS IsCost, F.Remarks,
        T.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.InvAcctID
    FROM PM_tblProductionOrderFTmp T INNER JOIN PM_tblProductionOrderF F ON F.RowID = T.RowID INNER JOIN PM_tblProductionOrder G ON G.MRowID = F.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
    WHERE (T.SessionID = @SessionID) ORDER BY T.iRow
GO
CREATE PROCEDURE PM_spProductionFinishedF_PMID @PMID nvarchar(50), @TransID nvarchar(50) = 'PM'
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, F.SOMRowID, F.PPMRowID, F.MRowID AS PMMRowID, F.RowID AS PMFRowID, G.DocumentID AS PMID, F.FItemID, F.FColorID,
        F.FItemSize, F.StoreID, F.Factor,
        F.InvQty - ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R WHERE R.PMFRowID = F.RowID), 0) AS InvQty,
        F.VolQty - ISNULL((SELECT SUM(R.VolQty) FROM PM_tblProductionFinishedF R WHERE R.PMFRowID = F.RowID), 0) AS VolQty,
        CONVERT(decimal(28, 4), 0) AS PkgQty, F.InvUnit AS InvCost, F.VolUnit AS VolCost, CONVERT(decimal(28, 4), 0) AS CostAmt, F.InvUnit, F.VolUnit,
        F.VATID, CONVERT(decimal(28, 4), 0) AS BaseAmtBefVAT, CONVERT(decimal(28, 4), 0) AS BaseAmtVAT, F.IsScrap, F.IsWrap, CONVERT(bit, 0) AS IsCost,
        F.Remarks, F.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.InvAcctID
    FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderF F ON F.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
    WHERE (G.DocumentID = @PMID) AND (G.TransID = ISNULL(@TransID, G.TransID)) AND (G.IsClosed = 0) ORDER BY F.iRow
GO
-- The lines of the stock request numbered @IRID (IV_tblIERequired) as finished goods lines.
CREATE PROCEDURE PM_spProductionFinishedF_IRID @IRID nvarchar(50), @TransID nvarchar(50) = '', @ObjectID nvarchar(50) = ''
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, D.SOMRowID, F.PPMRowID, D.PMMRowID, D.PMFRowID, O.DocumentID AS PMID, D.ItemID AS FItemID, D.ColorID AS FColorID,
        CONVERT(int, ISNULL(NULLIF(D.ItemSize, ''), '0')) AS FItemSize, D.StoreID, D.Factor, D.InvQty, D.VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty,
        ISNULL(F.InvUnit, 0) AS InvCost, ISNULL(F.VolUnit, 0) AS VolCost, D.InvQty * ISNULL(F.InvUnit, 0) AS CostAmt, ISNULL(F.InvUnit, 0) AS InvUnit,
        ISNULL(F.VolUnit, 0) AS VolUnit, F.VATID, D.InvQty * ISNULL(F.InvUnit, 0) AS BaseAmtBefVAT, CONVERT(decimal(28, 4), 0) AS BaseAmtVAT,
        CONVERT(bit, 0) AS IsScrap, CONVERT(bit, 0) AS IsWrap, CONVERT(bit, 0) AS IsCost, D.Remarks, D.iRow, G.MRowID AS IRSMRowID,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.InvAcctID
    FROM IV_tblIERequired G INNER JOIN IV_tblIERequiredDetail D ON D.MRowID = G.MRowID LEFT JOIN PM_tblProductionOrderF F ON F.RowID = D.PMFRowID
        LEFT JOIN PM_tblProductionOrder O ON O.MRowID = D.PMMRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE (G.DocumentID = @IRID) AND (ISNULL(@ObjectID, '') = '' OR G.ObjectID LIKE @ObjectID) ORDER BY D.iRow
GO
-- The materials used by the staged product lines: each order material of the product line in the share received. They are
-- used from a production store (iStore 2, the only kind the receipts' material column takes), the profile's StoreID2 or
-- the user's, not from the store the order issues them from, so they come with none; their stock account is the item's.
CREATE PROCEDURE PM_spProductionFinishedM_Calc @MRowID nvarchar(50) = '', @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, M.SOMRowID, M.PPMRowID, M.MRowID AS PMMRowID, M.PMFRowID, T.RowID AS PFFRowID, M.MItemID, M.MColorID, M.MItemSize,
        CONVERT(nvarchar(50), '') AS StoreID, CONVERT(nvarchar(50), '') AS LocationID, M.Factor, M.InvQty * T.InvQty / F.InvQty AS InvQty, M.VolQty * T.InvQty / F.InvQty AS VolQty,
        CONVERT(decimal(28, 4), 0) AS PkgQty, CONVERT(decimal(28, 4), 0) AS InvCost, CONVERT(decimal(28, 4), 0) AS VolCost,
        CONVERT(decimal(28, 4), 0) AS CostAmt, I.InvAcctID, CONVERT(nvarchar(50), NULL) AS OffAcctID, M.IsWrap, M.Remarks,
        T.iRow * 1000 + M.iRow AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionFinishedFTmp T INNER JOIN PM_tblProductionOrderF F ON F.RowID = T.PMFRowID AND F.InvQty <> 0
        INNER JOIN PM_tblProductionOrderM M ON M.PMFRowID = F.RowID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE (T.SessionID = @SessionID) ORDER BY T.iRow, M.iRow
GO
-- The staged materials with no quantity (the Clear menu).
CREATE PROCEDURE PM_spProductionFinishedM_Clear @MRowID nvarchar(50) = '', @SessionID nvarchar(50)
AS
    SELECT T.RowID, T.SOMRowID, T.PPMRowID, T.PMMRowID, T.PMFRowID, T.PFFRowID, T.MItemID, T.MColorID, T.MItemSize, T.StoreID, T.LocationID, T.Factor,
        CONVERT(decimal(28, 4), 0) AS InvQty, CONVERT(decimal(28, 4), 0) AS VolQty, CONVERT(decimal(28, 4), 0) AS PkgQty, T.InvCost, T.VolCost,
        CONVERT(decimal(28, 4), 0) AS CostAmt, T.InvAcctID, T.OffAcctID, T.IsWrap, T.Remarks, T.iRow,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionFinishedMTmp T LEFT JOIN CF_tblItemList I ON I.ItemID = T.MItemID WHERE (T.SessionID = @SessionID) ORDER BY T.iRow
GO
-- Products received (the staged lines with the other receipts of the same order line) over the order's quantity and
-- its tolerance (PM IsDenyPFOverPM, OM IsDenyOFOverOM percent).
CREATE PROCEDURE PM_spProductionFinishedF_OverPM @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT F.FItemID AS ItemID, I.ItemName, F.InvQty AS InvQtyPM,
        SUM(T.InvQty) + ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedF R
            INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = F.RowID AND R.MRowID <> @MRowID), 0) AS InvQtyPF
    FROM PM_tblProductionFinishedFTmp T INNER JOIN PM_tblProductionOrderF F ON F.RowID = T.PMFRowID INNER JOIN PM_tblProductionOrder G ON G.MRowID = F.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
    WHERE (T.SessionID = @SessionID)
    GROUP BY F.RowID, F.FItemID, I.ItemName, F.InvQty, G.TransID
    HAVING SUM(T.InvQty) + ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedF R
        INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = F.RowID AND R.MRowID <> @MRowID), 0)
        > F.InvQty * (1 + CASE WHEN G.TransID = 'OM' THEN (SELECT TOP 1 IsDenyOFOverOM FROM OM_tblSetup WHERE IsActive = 1)
            ELSE (SELECT TOP 1 IsDenyPFOverPM FROM PM_tblSetup WHERE IsActive = 1) END / 100)
GO
-- Materials used (the staged lines with the other receipts of the order) over what was issued to the order (issues
-- less returns), unless the setup skips the check (IsNoneCheckMI).
CREATE PROCEDURE PM_spProductionFinishedM_OverME @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT T.PMMRowID, T.MItemID AS ItemID, I.ItemName,
        ISNULL((SELECT SUM(E.InvQty) FROM PM_tblProductionMExportDetail E WHERE E.PMMRowID = T.PMMRowID AND E.ItemID = T.MItemID), 0)
        - ISNULL((SELECT SUM(E.InvQty) FROM PM_tblProductionMImportDetail E WHERE E.PMMRowID = T.PMMRowID AND E.ItemID = T.MItemID), 0) AS InvQtyME,
        SUM(T.InvQty) + ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedM R
            INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMMRowID = T.PMMRowID AND R.MItemID = T.MItemID
            AND R.MRowID <> @MRowID), 0) AS InvQtyPF
    FROM PM_tblProductionFinishedMTmp T LEFT JOIN CF_tblItemList I ON I.ItemID = T.MItemID
    WHERE (T.SessionID = @SessionID) AND (ISNULL(T.PMMRowID, '') <> '')
        AND NOT EXISTS (SELECT 1 FROM PM_tblSetup WHERE IsActive = 1 AND IsNoneCheckMI = 1)
    GROUP BY T.PMMRowID, T.MItemID, I.ItemName
    HAVING SUM(T.InvQty) + ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedM R
            INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMMRowID = T.PMMRowID AND R.MItemID = T.MItemID
            AND R.MRowID <> @MRowID), 0)
        > ISNULL((SELECT SUM(E.InvQty) FROM PM_tblProductionMExportDetail E WHERE E.PMMRowID = T.PMMRowID AND E.ItemID = T.MItemID), 0)
        - ISNULL((SELECT SUM(E.InvQty) FROM PM_tblProductionMImportDetail E WHERE E.PMMRowID = T.PMMRowID AND E.ItemID = T.MItemID), 0)
GO
-- Comparisons (PC, OC): the approved, open order numbered @PMID; its products and materials over @Date1..@Date2 with
-- what was received, issued and returned, priced at the order's unit price.
CREATE PROCEDURE PM_spProductionCompared_PMID @PMID nvarchar(50), @TransID nvarchar(50) = 'PM'
AS
    SELECT * FROM PM_tblProductionOrder WHERE (DocumentID = @PMID) AND (TransID = ISNULL(@TransID, TransID)) AND (IsClosed = 0)
GO
CREATE PROCEDURE PM_spProductionComparedDetail_Calc @MRowID nvarchar(50) = '', @PMMRowID nvarchar(50), @Date1 datetime = NULL, @Date2 datetime = NULL
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, @PMMRowID AS PMMRowID, F.FItemID AS ItemID, F.FColorID AS ColorID, F.FItemSize AS ItemSize,
        ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID
            WHERE R.PMFRowID = F.RowID AND H.DocumentDate BETWEEN ISNULL(@Date1, H.DocumentDate) AND ISNULL(@Date2, H.DocumentDate)), 0) AS InvQty,
        F.InvUnit, CONVERT(decimal(28, 4), 0) AS BaseAmtBefVAT, F.VATID, CONVERT(decimal(28, 4), 0) AS BaseAmtVAT,
        CONVERT(decimal(28, 4), 0) AS BaseAmtAftVAT, F.Remarks, F.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionOrderF F LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID WHERE (F.MRowID = @PMMRowID) ORDER BY F.iRow
GO
-- Issues (ME, OE) and returns (MI, OI) of materials: the order's materials picked on the dialog (staged as order
-- materials under their own RowID), with what is left to issue.
CREATE PROCEDURE PM_spProductionMExportDetail_PM @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, M.MRowID AS PMMRowID, M.RowID AS PMDRowID, M.MItemID AS ItemID, M.MColorID AS ColorID,
        CONVERT(nvarchar(50), M.MItemSize) AS ItemSize, ISNULL(NULLIF(T.StoreID, ''), M.StoreID) AS StoreID, T.InvQty, T.VolQty, T.Remarks, T.iRow,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionOrderMTmp T INNER JOIN PM_tblProductionOrderM M ON M.RowID = T.RowID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE (T.SessionID = @SessionID) ORDER BY T.iRow
GO
CREATE PROCEDURE PM_spProductionMImportDetail_PM @SessionID nvarchar(50)
AS
    EXEC PM_spProductionMExportDetail_PM @SessionID
GO
-- Machine schedules (MP): open orders of the branch, object, stage and factory; the product lines of the orders ticked
-- (AP_tblSessionList, CFID MRowID) with what other schedules already put on machines; the materials of the product
-- lines ticked (AP_tblItemList: ItemID is the order line, InvQty the quantity to schedule); the schedule's lines.
CREATE PROCEDURE PM_spProductionMachinePM_List @BranchID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @StageID nvarchar(50) = '',
    @FactoryID nvarchar(50) = '', @TransID nvarchar(50) = 'PM'
AS
    SELECT CONVERT(bit, 0) AS Selected, G.* FROM PM_tblProductionOrder G
    WHERE (G.TransID = @TransID) AND (G.IsClosed = 0) AND (ISNULL(@BranchID, '') = '' OR G.BranchID LIKE @BranchID)
        AND (ISNULL(@ObjectID, '') = '' OR G.ObjectID LIKE @ObjectID) AND (ISNULL(@FactoryID, '') = '' OR G.FactoryID LIKE @FactoryID)
    ORDER BY G.DocumentDate, G.DocumentID
GO
CREATE PROCEDURE PM_spProductionMachinePM_F @StageID nvarchar(50) = '', @SessionID nvarchar(50)
AS
    SELECT CONVERT(bit, 0) AS Selected, F.MRowID AS PMMRowID, F.RowID AS PMFRowID, G.DocumentID AS PMID, F.FItemID, F.FColorID, F.FItemSize,
        F.Date1, F.Date2, F.InvQty, ISNULL((SELECT SUM(D.InvQty) FROM PM_tblProductionMachineDetail D INNER JOIN PM_tblProductionMachine H
            ON H.MRowID = D.MRowID WHERE D.PMFRowID = F.RowID AND (ISNULL(@StageID, '') = '' OR H.StageID LIKE @StageID)), 0) AS InvQtyMP,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM PM_tblProductionOrderF F INNER JOIN PM_tblProductionOrder G ON G.MRowID = F.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
    WHERE F.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, F.iRow
GO
CREATE PROCEDURE PM_spProductionMachinePM_M @BranchID nvarchar(50) = '', @SessionID nvarchar(50)
AS
    SELECT M.MRowID AS PMMRowID, M.PMFRowID, M.MItemID, M.MColorID, M.MItemSize, M.StoreID,
        SUM(CASE WHEN F.InvQty = 0 THEN 0 ELSE M.InvQty * L.InvQty / F.InvQty END) AS InvQty,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM AP_tblItemList L INNER JOIN PM_tblProductionOrderF F ON F.RowID = L.ItemID INNER JOIN PM_tblProductionOrderM M ON M.PMFRowID = F.RowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE (L.SessionID = @SessionID)
    GROUP BY M.MRowID, M.PMFRowID, M.MItemID, M.MColorID, M.MItemSize, M.StoreID, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize,
        I.IsFixedFactor
GO
CREATE PROCEDURE PM_spProductionMachineDetail_PM @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, F.MRowID AS PMMRowID, F.RowID AS PMFRowID, G.DocumentID AS PMID, F.FItemID, F.FColorID, F.FItemSize, L.InvQty,
        ISNULL(F.Date1, G.DocumentDate) AS Date1, ISNULL(F.Date2, G.DocumentDate) AS Date2, CONVERT(decimal(28, 4), 0) AS WorkHour, F.Remarks,
        L.RowID AS iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM AP_tblItemList L INNER JOIN PM_tblProductionOrderF F ON F.RowID = L.ItemID INNER JOIN PM_tblProductionOrder G ON G.MRowID = F.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
    WHERE (L.SessionID = @SessionID) ORDER BY L.RowID
GO
-- The schedule; its lines are replaced by the order lines listed under @SessionID when the pick list listed any.
CREATE PROCEDURE PM_spProductionMachine_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @MemoVN nvarchar(500) = NULL, @MemoEG nvarchar(500) = NULL, @ObjectID nvarchar(50) = NULL, @StageID nvarchar(50) = NULL,
    @FactoryID nvarchar(50) = NULL, @MachineID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @TransID nvarchar(50) = NULL,
    @iApp tinyint = NULL, @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL, @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM PM_tblProductionMachine WHERE MRowID = @MRowID)
        INSERT INTO PM_tblProductionMachine (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE PM_tblProductionMachine SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, MemoVN = @MemoVN, MemoEG = @MemoEG,
        ObjectID = @ObjectID, StageID = @StageID, FactoryID = @FactoryID, MachineID = @MachineID, BranchID = @BranchID, TransID = @TransID,
        iApp = ISNULL(@iApp, 0), AutomaticText = @AutomaticText, StampID = NEWID(),
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2)
    WHERE MRowID = @MRowID
    IF EXISTS (SELECT 1 FROM AP_tblItemList WHERE SessionID = @SessionID)
    BEGIN
        DELETE FROM PM_tblProductionMachineDetail WHERE MRowID = @MRowID
        INSERT INTO PM_tblProductionMachineDetail (RowID, MRowID, PMMRowID, PMFRowID, FItemID, FColorID, FItemSize, InvQty, Date1, Date2, Remarks, iRow)
        SELECT NEWID(), @MRowID, F.MRowID, F.RowID, F.FItemID, F.FColorID, F.FItemSize, L.InvQty, F.Date1, F.Date2, F.Remarks, L.RowID
        FROM AP_tblItemList L INNER JOIN PM_tblProductionOrderF F ON F.RowID = L.ItemID WHERE L.SessionID = @SessionID
        DELETE FROM AP_tblItemList WHERE SessionID = @SessionID
    END
END
GO
CREATE PROCEDURE PM_spProductionMachine_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM PM_tblProductionMachineDetail WHERE MRowID = @MRowID
    DELETE FROM PM_tblProductionMachine WHERE MRowID = @MRowID
END
GO
-- Productivity (PNP): the branch's lines replaced by those staged under @SessionID.
CREATE TABLE PM_tblProductivityTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
    MachineID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    DayHour decimal(28, 4) NOT NULL DEFAULT 0,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE PM_spProductivityTmp_Save @SRowID nvarchar(50) = NULL, @MachineID nvarchar(50) = NULL, @ItemID nvarchar(50) = NULL,
    @InvQty decimal(28, 4) = NULL, @DayHour decimal(28, 4) = NULL, @WorkHour decimal(28, 4) = NULL, @Remarks nvarchar(500) = NULL,
    @iRow int = NULL, @SessionID nvarchar(50)
AS
    INSERT INTO PM_tblProductivityTmp (SessionID, RowID, MachineID, ItemID, InvQty, DayHour, WorkHour, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @MachineID, @ItemID, ISNULL(@InvQty, 0), ISNULL(@DayHour, 0), ISNULL(@WorkHour, 0),
        @Remarks, ISNULL(@iRow, 0))
GO
CREATE PROCEDURE PM_spProductivity_Save @BranchID nvarchar(50), @SessionID nvarchar(50), @CreatorID nvarchar(50) = NULL
AS
BEGIN
    DELETE FROM PM_tblProductivity WHERE BranchID = @BranchID
    INSERT INTO PM_tblProductivity (RowID, BranchID, MachineID, ItemID, InvQty, DayHour, WorkHour, Remarks, iRow, CreatorID)
    SELECT RowID, @BranchID, MachineID, ItemID, InvQty, DayHour, WorkHour, Remarks, iRow, @CreatorID FROM PM_tblProductivityTmp WHERE SessionID = @SessionID
    DELETE FROM PM_tblProductivityTmp WHERE SessionID = @SessionID
END
GO
-- Norms (PN): the tree of a norm (@IsMaster 1: its product; 0: its materials, each with the norm that makes it, if
-- any); the approval of a norm with the norms of its materials; a copy for another size; items ticked as materials;
-- a material line edited on the quick-edit grid (PNE).
CREATE PROCEDURE PM_spProductionNorm_Tree @MRowID nvarchar(50), @IsMaster bit = 1
AS
BEGIN
    IF @IsMaster = 1
        SELECT N.MRowID, N.FItemID AS ItemID, I.ItemName, N.FColorID, N.FItemSize, N.Factor1 AS InvQty FROM PM_tblProductionNorm N
        LEFT JOIN CF_tblItemList I ON I.ItemID = N.FItemID WHERE (N.MRowID = @MRowID)
    ELSE
        SELECT M.RowID, M.MItemID AS ItemID, I.ItemName, M.MColorID, M.MItemSize, M.InvQty,
            ISNULL((SELECT TOP 1 X.MRowID FROM PM_tblProductionNorm X WHERE X.FItemID = M.MItemID AND X.FItemSize = M.MItemSize AND X.IsLocked = 0
                ORDER BY X.iApp DESC, X.CreatedDate DESC), '') AS PNMRowID,
            CASE WHEN EXISTS (SELECT 1 FROM PM_tblProductionNorm X WHERE X.FItemID = M.MItemID) THEN 1 ELSE 0 END AS iFLevel
        FROM PM_tblProductionNormMaterial M LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID WHERE (M.MRowID = @MRowID) ORDER BY M.iRow
END
GO
CREATE PROCEDURE PM_spProductionNorm_AllAR @MRowID nvarchar(50)
AS
    UPDATE PM_tblProductionNorm SET iApp = 2 WHERE (MRowID = @MRowID) OR (IsLocked = 0 AND FItemID IN (SELECT MItemID FROM PM_tblProductionNormMaterial WHERE MRowID = @MRowID))
GO
CREATE PROCEDURE PM_spProductionNorm_CopySize @MRowID nvarchar(50), @FItemSize1 int, @FItemSize2 int, @CreatorID nvarchar(50) = NULL
AS
BEGIN
    DECLARE @New nvarchar(50)
    SET @New = NEWID()
    INSERT INTO PM_tblProductionNorm (MRowID, StampID, FItemID, FColorID, FItemSize, Factor1, Factor2, ScrapPer, TransID, MemoVN, MemoEG, Remarks, CreatorID)
    SELECT @New, NEWID(), FItemID, FColorID, @FItemSize2, Factor1, Factor2, ScrapPer, TransID, MemoVN, MemoEG, Remarks, @CreatorID
    FROM PM_tblProductionNorm WHERE MRowID = @MRowID AND FItemSize = @FItemSize1
    INSERT INTO PM_tblProductionNormMaterial (RowID, MRowID, MItemID, MColorID, MItemSize, Factor, InvQty, VolQty, InvCost, VolCost, AmtCost, iRow)
    SELECT NEWID(), @New, MItemID, MColorID, CASE WHEN MItemSize = @FItemSize1 THEN @FItemSize2 ELSE MItemSize END, Factor, InvQty, VolQty, InvCost,
        VolCost, AmtCost, iRow
    FROM PM_tblProductionNormMaterial WHERE MRowID = @MRowID AND EXISTS (SELECT 1 FROM PM_tblProductionNorm WHERE MRowID = @New)
    INSERT INTO PM_tblProductionNormScrap (RowID, MRowID, FItemID, FColorID, FItemSize, InvQty, iRow)
    SELECT NEWID(), @New, FItemID, FColorID, FItemSize, InvQty, iRow FROM PM_tblProductionNormScrap
    WHERE MRowID = @MRowID AND EXISTS (SELECT 1 FROM PM_tblProductionNorm WHERE MRowID = @New)
    INSERT INTO PM_tblProductionNormCost (RowID, MRowID, StageID, InvQty, InvUnit, Amount, iRow)
    SELECT NEWID(), @New, StageID, InvQty, InvUnit, Amount, iRow FROM PM_tblProductionNormCost
    WHERE MRowID = @MRowID AND EXISTS (SELECT 1 FROM PM_tblProductionNorm WHERE MRowID = @New)
END
GO
CREATE PROCEDURE PM_spProductionNormMaterial_CFI @SessionID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, L.ItemID AS MItemID, L.ColorID AS MColorID, L.ItemSize AS MItemSize, CONVERT(decimal(28, 6), 1) AS Factor, L.InvQty,
        L.VolQty, CONVERT(decimal(28, 4), 0) AS InvCost, CONVERT(decimal(28, 4), 0) AS VolCost, CONVERT(decimal(28, 4), 0) AS AmtCost, L.RowID AS iRow,
        I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor
    FROM AP_tblItemList L LEFT JOIN CF_tblItemList I ON I.ItemID = L.ItemID WHERE (L.SessionID = @SessionID) ORDER BY L.RowID
GO
CREATE PROCEDURE PM_spProductionNormEdit_Save @RowID nvarchar(50), @MItemID nvarchar(50), @MColorID nvarchar(50) = NULL, @MItemSize int = 0,
    @Factor decimal(28, 6) = 1, @InvQty decimal(28, 4) = 0, @VolQty decimal(28, 4) = 0, @LossPer decimal(28, 4) = 0, @Remarks nvarchar(500) = NULL,
    @Notes nvarchar(500) = NULL
AS
    UPDATE PM_tblProductionNormMaterial SET MItemID = @MItemID, MColorID = @MColorID, MItemSize = ISNULL(@MItemSize, 0), Factor = ISNULL(@Factor, 1),
        InvQty = ISNULL(@InvQty, 0), VolQty = ISNULL(@VolQty, 0)
    WHERE RowID = @RowID
GO
-- Schedules of production (PMSF: product lines; PMSM: material lines) of the open orders picked by branch, object,
-- stage, store, creator, sales order and order number; Completed is the share received or issued.
CREATE PROCEDURE PM_spSchedulePMF @BranchID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @StageID nvarchar(50) = '', @StoreID nvarchar(50) = '',
    @CreatorID nvarchar(50) = '', @SOID nvarchar(50) = '', @PMID nvarchar(50) = ''
AS
    SELECT F.RowID, F.MRowID, G.TransID, G.DocumentID AS PMID, ISNULL(S.DocumentID, '') AS SOID, G.ObjectID, '' AS StageID, F.StoreID, F.FItemID,
        I.ItemName, ISNULL(F.Date1, G.DocumentDate) AS Date1, ISNULL(F.Date2, ISNULL(F.Date1, G.DocumentDate)) AS Date2, F.InvQty,
        CASE WHEN F.InvQty = 0 THEN 0 ELSE ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R WHERE R.PMFRowID = F.RowID), 0) / F.InvQty END AS Completed
    FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderF F ON F.MRowID = G.MRowID LEFT JOIN SI_tblSellingOrder S ON S.MRowID = F.SOMRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
    WHERE (G.IsClosed = 0) AND (ISNULL(@BranchID, '') = '' OR G.BranchID LIKE @BranchID) AND (ISNULL(@ObjectID, '') = '' OR G.ObjectID LIKE @ObjectID)
        AND (ISNULL(@StoreID, '') = '' OR F.StoreID LIKE @StoreID) AND (ISNULL(@CreatorID, '') = '' OR G.CreatorID LIKE @CreatorID)
        AND (ISNULL(@SOID, '') = '' OR S.DocumentID LIKE @SOID) AND (ISNULL(@PMID, '') = '' OR G.DocumentID LIKE @PMID)
    ORDER BY G.DocumentID, F.iRow
GO
CREATE PROCEDURE PM_spSchedulePMM @BranchID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @StageID nvarchar(50) = '', @StoreID nvarchar(50) = '',
    @CreatorID nvarchar(50) = '', @SOID nvarchar(50) = '', @PMID nvarchar(50) = ''
AS
    SELECT M.RowID, M.MRowID, G.TransID, G.DocumentID AS PMID, ISNULL(S.DocumentID, '') AS SOID, G.ObjectID, '' AS StageID, M.StoreID, M.MItemID,
        I.ItemName, ISNULL(M.Date1, G.DocumentDate) AS Date1, ISNULL(M.Date2, ISNULL(M.Date1, G.DocumentDate)) AS Date2, M.InvQty,
        CASE WHEN M.InvQty = 0 THEN 0 ELSE ISNULL((SELECT SUM(E.InvQty) FROM PM_tblProductionMExportDetail E WHERE E.PMDRowID = M.RowID), 0) / M.InvQty END AS Completed
    FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderM M ON M.MRowID = G.MRowID LEFT JOIN SI_tblSellingOrder S ON S.MRowID = M.SOMRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID
    WHERE (G.IsClosed = 0) AND (ISNULL(@BranchID, '') = '' OR G.BranchID LIKE @BranchID) AND (ISNULL(@ObjectID, '') = '' OR G.ObjectID LIKE @ObjectID)
        AND (ISNULL(@StoreID, '') = '' OR M.StoreID LIKE @StoreID) AND (ISNULL(@CreatorID, '') = '' OR G.CreatorID LIKE @CreatorID)
        AND (ISNULL(@SOID, '') = '' OR S.DocumentID LIKE @SOID) AND (ISNULL(@PMID, '') = '' OR G.DocumentID LIKE @PMID)
    ORDER BY G.DocumentID, M.iRow
GO
-- Products received from production (PF) and processing (OF, less OT) from @Date1 to @Date2, line by line (PMY12, PMY13).
CREATE PROCEDURE PM_rptProductionReportF @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @SOID nvarchar(50) = '', @PMID nvarchar(50) = '', @ItemID nvarchar(50) = '',
    @StageID nvarchar(50) = '', @IsTP bit = 0, @IsBTP bit = 0, @IsPL bit = 0, @iOption tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionReportF'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT H.DocumentID, H.DocumentDate, H.TransID, H.ObjectID, P.DocumentID AS PMID, R.StoreID, R.FItemID AS '
        + 'ItemID, I.ItemName, I.InvUMID, R.FColorID AS ColorID, R.FItemSize AS ItemSize, R.IsScrap, CASE WHEN H.IsOT = '
        + '1 THEN -R.InvQty ELSE R.InvQty END AS InvQty, R.CostAmt INTO [' + @T + '] FROM PM_tblProductionFinished H INNER JOIN '
        + 'PM_tblProductionFinishedF R ON R.MRowID = H.MRowID LEFT JOIN PM_tblProductionOrder P ON P.MRowID = R.PMMRowID '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = R.FItemID WHERE H.DocumentDate BETWEEN @Date1 AND @Date2 AND '
        + '(ISNULL(@ObjectID, '''') = '''' OR H.ObjectID LIKE @ObjectID) AND (ISNULL(@PMID, '''') = '''' OR P.DocumentID LIKE '
        + '@PMID) AND (ISNULL(@ItemID, '''') = '''' OR R.FItemID LIKE @ItemID) ORDER BY H.DocumentDate, H.DocumentID, R.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @SOID nvarchar(50), @PMID nvarchar(50), @ItemID nvarchar(50), @StageID nvarchar(50), @IsTP bit, @IsBTP bit, @IsPL bit, @iOption tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @SOID = @SOID, @PMID = @PMID, @ItemID = @ItemID, @StageID = @StageID, @IsTP = @IsTP, @IsBTP = @IsBTP, @IsPL = @IsPL, @iOption = @iOption
END
GO
-- Materials used by the receipts from @Date1 to @Date2, line by line (PMY11, PMY17).
CREATE PROCEDURE PM_rptProductionReportM @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @SOID nvarchar(50) = '', @PMID nvarchar(50) = '', @ItemID nvarchar(50) = '',
    @StageID nvarchar(50) = '', @iOption tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionReportM'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT H.DocumentID, H.DocumentDate, H.TransID, H.ObjectID, P.DocumentID AS PMID, R.StoreID, R.MItemID AS '
        + 'ItemID, I.ItemName, I.InvUMID, R.MColorID AS ColorID, R.MItemSize AS ItemSize, CASE WHEN H.IsOT = 1 THEN '
        + '-R.InvQty ELSE R.InvQty END AS InvQty, R.CostAmt INTO [' + @T + '] FROM PM_tblProductionFinished H INNER JOIN '
        + 'PM_tblProductionFinishedM R ON R.MRowID = H.MRowID LEFT JOIN PM_tblProductionOrder P ON P.MRowID = R.PMMRowID '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = R.MItemID WHERE H.DocumentDate BETWEEN @Date1 AND @Date2 AND '
        + '(ISNULL(@ObjectID, '''') = '''' OR H.ObjectID LIKE @ObjectID) AND (ISNULL(@PMID, '''') = '''' OR P.DocumentID LIKE '
        + '@PMID) AND (ISNULL(@ItemID, '''') = '''' OR R.MItemID LIKE @ItemID) ORDER BY H.DocumentDate, H.DocumentID, R.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @SOID nvarchar(50), @PMID nvarchar(50), @ItemID nvarchar(50), @StageID nvarchar(50), @iOption tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @SOID = @SOID, @PMID = @PMID, @ItemID = @ItemID, @StageID = @StageID, @iOption = @iOption
END
GO
-- Each order's materials (PMY23): required, issued less returned and used by receipts to @Date2.
CREATE PROCEDURE PM_rptProductionMTrial @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @CreatorID nvarchar(50) = '', @SOID nvarchar(50) = '', @PMID nvarchar(50) = '',
    @iFillter tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionMTrial'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID AS PMID, G.DocumentDate, G.ObjectID, M.MItemID AS ItemID, I.ItemName, I.InvUMID, '
        + 'SUM(M.InvQty) AS InvQtyPM, ISNULL((SELECT SUM(E.InvQty) FROM PM_tblProductionMExportDetail E INNER JOIN '
        + 'PM_tblProductionMExport X ON X.MRowID = E.MRowID WHERE E.PMMRowID = G.MRowID AND E.ItemID = M.MItemID AND '
        + 'X.DocumentDate <= @Date2), 0) - ISNULL((SELECT SUM(E.InvQty) FROM PM_tblProductionMImportDetail E INNER JOIN '
        + 'PM_tblProductionMImport X ON X.MRowID = E.MRowID WHERE E.PMMRowID = G.MRowID AND E.ItemID = M.MItemID AND '
        + 'X.DocumentDate <= @Date2), 0) AS InvQtyME, ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedM R '
        + 'INNER JOIN PM_tblProductionFinished X ON X.MRowID = R.MRowID WHERE R.PMMRowID = G.MRowID AND R.MItemID = '
        + 'M.MItemID AND X.DocumentDate <= @Date2), 0) AS InvQtyPF INTO [' + @T + '] FROM PM_tblProductionOrder G INNER JOIN '
        + 'PM_tblProductionOrderM M ON M.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID WHERE '
        + 'G.DocumentDate <= @Date2 AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND (ISNULL(@PMID, '
        + ''''') = '''' OR G.DocumentID LIKE @PMID) AND (ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) GROUP '
        + 'BY G.MRowID, G.DocumentID, G.DocumentDate, G.ObjectID, M.MItemID, I.ItemName, I.InvUMID ORDER BY '
        + 'G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @CreatorID nvarchar(50), @SOID nvarchar(50), @PMID nvarchar(50), @iFillter tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @CreatorID = @CreatorID, @SOID = @SOID, @PMID = @PMID, @iFillter = @iFillter
END
GO
-- The state of each order's products (PMY20): ordered, received before @Date1, in the period, to @Date2, and left.
CREATE PROCEDURE PM_rptProductionBalance @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @CreatorID nvarchar(50) = '', @SOID nvarchar(50) = '', @PMID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @iFillter tinyint = 0, @iDetailF tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionBalance'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID AS PMID, G.DocumentDate AS PMDate, G.TransID, G.ObjectID, O.ObjectName, F.RowID, '
        + 'F.FItemID AS ItemID, I.ItemName, I.InvUMID, F.FColorID AS ColorID, F.FItemSize AS ItemSize, F.Date1, F.Date2, '
        + 'F.InvQty AS InvQtyPM, ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R INNER JOIN '
        + 'PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = F.RowID AND H.IsOT = 0 AND '
        + 'H.DocumentDate < @Date1), 0) AS InvQtyOpen, ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R '
        + 'INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = F.RowID AND H.IsOT = 0 AND '
        + 'H.DocumentDate BETWEEN @Date1 AND @Date2), 0) AS InvQtyPF, ISNULL((SELECT SUM(R.InvQty) FROM '
        + 'PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = '
        + 'F.RowID AND H.IsOT = 0 AND H.DocumentDate <= @Date2), 0) AS InvQtyEnd, F.InvQty - ISNULL((SELECT '
        + 'SUM(R.InvQty) FROM PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID '
        + 'WHERE R.PMFRowID = F.RowID AND H.IsOT = 0 AND H.DocumentDate <= @Date2), 0) AS InvQtyBal INTO [' + @T + '] FROM '
        + 'PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderF F ON F.MRowID = G.MRowID LEFT JOIN CF_tblObjectList '
        + 'O ON O.ObjectID = G.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID WHERE G.TransID IN (''PM'', '
        + '''OM'') AND G.DocumentDate <= @Date2 AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND '
        + '(ISNULL(@PMID, '''') = '''' OR G.DocumentID LIKE @PMID) AND (ISNULL(@ItemID, '''') = '''' OR F.FItemID LIKE '
        + '@ItemID) ORDER BY G.DocumentDate, G.DocumentID, F.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @CreatorID nvarchar(50), @SOID nvarchar(50), @PMID nvarchar(50), @ItemID nvarchar(50), @iFillter tinyint, @iDetailF tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @CreatorID = @CreatorID, @SOID = @SOID, @PMID = @PMID, @ItemID = @ItemID, @iFillter = @iFillter, @iDetailF = @iDetailF
END
GO
-- Materials issued to orders (ME, OE) and returned (MI, OI) from @Date1 to @Date2 (PMY19).
CREATE PROCEDURE PM_rptProductionEIMaterial @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @ItemID nvarchar(50) = '', @iOption tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionEIMaterial'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT V.* INTO [' + @T + '] FROM (SELECT G.DocumentID, G.DocumentDate, G.TransID, G.ObjectID, P.DocumentID AS PMID, '
        + 'D.StoreID, D.ItemID, I.ItemName, I.InvUMID, D.InvQty AS InvQtyE, CONVERT(decimal(28, 4), 0) AS InvQtyI FROM '
        + 'PM_tblProductionMExport G INNER JOIN PM_tblProductionMExportDetail D ON D.MRowID = G.MRowID LEFT JOIN '
        + 'PM_tblProductionOrder P ON P.MRowID = D.PMMRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID UNION ALL '
        + 'SELECT G.DocumentID, G.DocumentDate, G.TransID, G.ObjectID, P.DocumentID, D.StoreID, D.ItemID, I.ItemName, '
        + 'I.InvUMID, 0, D.InvQty FROM PM_tblProductionMImport G INNER JOIN PM_tblProductionMImportDetail D ON D.MRowID '
        + '= G.MRowID LEFT JOIN PM_tblProductionOrder P ON P.MRowID = D.PMMRowID LEFT JOIN CF_tblItemList I ON I.ItemID '
        + '= D.ItemID) V WHERE V.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@ObjectID, '''') = '''' OR '
        + 'V.ObjectID LIKE @ObjectID) AND (ISNULL(@ItemID, '''') = '''' OR V.ItemID LIKE @ItemID) ORDER BY V.DocumentDate, '
        + 'V.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @ItemID nvarchar(50), @iOption tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @ItemID = @ItemID, @iOption = @iOption
END
GO
-- The machines' schedules from @Date1 to @Date2 (PMY27).
CREATE PROCEDURE PM_rptProductionMachine @SessionID nvarchar(50) = '', @MachineID nvarchar(50) = '', @Date1 datetime = NULL,
    @Date2 datetime = NULL, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionMachine'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.MachineID, G.StageID, G.DocumentID, G.DocumentDate, P.DocumentID AS PMID, D.FItemID AS ItemID, '
        + 'I.ItemName, I.InvUMID, D.InvQty, D.Date1, D.Date2, D.WorkHour INTO [' + @T + '] FROM PM_tblProductionMachine G INNER '
        + 'JOIN PM_tblProductionMachineDetail D ON D.MRowID = G.MRowID LEFT JOIN PM_tblProductionOrder P ON P.MRowID = '
        + 'D.PMMRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 '
        + 'AND (ISNULL(@MachineID, '''') = '''' OR G.MachineID LIKE @MachineID) ORDER BY G.MachineID, D.Date1'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @MachineID nvarchar(50), @Date1 datetime, @Date2 datetime', @SessionID = @SessionID, @MachineID = @MachineID, @Date1 = @Date1, @Date2 = @Date2
END
GO
-- Work of each machine on the receipts' labour lines from @Date1 to @Date2 against its productivity (PMY14).
CREATE PROCEDURE PM_rptProductivityMachine @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @MachineID nvarchar(50) = '', @ItemID nvarchar(50) = '', @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductivityMachine'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT E.MachineID, E.StageID, R.FItemID AS ItemID, I.ItemName, I.InvUMID, SUM(E.InvQty) AS InvQty, '
        + 'SUM(E.Amount) AS Amount, ISNULL((SELECT SUM(P.InvQty) FROM PM_tblProductivity P WHERE P.ItemID = R.FItemID '
        + 'AND (P.MachineID = E.MachineID OR P.MachineID IS NULL)), 0) AS InvQtyStd INTO [' + @T + '] FROM '
        + 'PM_tblProductionFinished H INNER JOIN PM_tblProductionFinishedE E ON E.MRowID = H.MRowID LEFT JOIN '
        + 'PM_tblProductionFinishedF R ON R.MRowID = H.MRowID AND R.iRow = (SELECT MIN(X.iRow) FROM '
        + 'PM_tblProductionFinishedF X WHERE X.MRowID = H.MRowID) LEFT JOIN CF_tblItemList I ON I.ItemID = R.FItemID '
        + 'WHERE H.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@MachineID, '''') = '''' OR E.MachineID LIKE '
        + '@MachineID) AND (ISNULL(@ItemID, '''') = '''' OR R.FItemID LIKE @ItemID) GROUP BY E.MachineID, E.MachineID, '
        + 'E.StageID, R.FItemID, I.ItemName, I.InvUMID ORDER BY E.MachineID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @MachineID nvarchar(50), @ItemID nvarchar(50)', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @MachineID = @MachineID, @ItemID = @ItemID
END
GO
-- Work of each employee on the receipts' labour lines from @Date1 to @Date2 (PMY18).
CREATE PROCEDURE PM_rptProductivityEmployee @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @EmployeeID nvarchar(50) = '', @ItemID nvarchar(50) = '', @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductivityEmployee'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT E.EmployeeID, E.StageID, R.FItemID AS ItemID, I.ItemName, I.InvUMID, SUM(E.InvQty) AS InvQty, '
        + 'SUM(E.Amount) AS Amount, ISNULL((SELECT SUM(P.InvQty) FROM PM_tblProductivity P WHERE P.ItemID = R.FItemID '
        + 'AND (P.MachineID = E.MachineID OR P.MachineID IS NULL)), 0) AS InvQtyStd INTO [' + @T + '] FROM '
        + 'PM_tblProductionFinished H INNER JOIN PM_tblProductionFinishedE E ON E.MRowID = H.MRowID LEFT JOIN '
        + 'PM_tblProductionFinishedF R ON R.MRowID = H.MRowID AND R.iRow = (SELECT MIN(X.iRow) FROM '
        + 'PM_tblProductionFinishedF X WHERE X.MRowID = H.MRowID) LEFT JOIN CF_tblItemList I ON I.ItemID = R.FItemID '
        + 'WHERE H.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@EmployeeID, '''') = '''' OR E.EmployeeID LIKE '
        + '@EmployeeID) AND (ISNULL(@ItemID, '''') = '''' OR R.FItemID LIKE @ItemID) GROUP BY E.EmployeeID, E.MachineID, '
        + 'E.StageID, R.FItemID, I.ItemName, I.InvUMID ORDER BY E.EmployeeID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EmployeeID nvarchar(50), @ItemID nvarchar(50)', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @EmployeeID = @EmployeeID, @ItemID = @ItemID
END
GO
-- Order products due from @Date1 to @Date2 with what was received (PMY25).
CREATE PROCEDURE PM_rptProductionOrderPlanF @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @FItemID nvarchar(50) = '', @CreatorID nvarchar(50) = '', @StageID nvarchar(50) = '',
    @iOption tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionOrderPlanF'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID AS PMID, G.DocumentDate, G.ObjectID, L.FItemID AS ItemID, I.ItemName, I.InvUMID, L.Date1, '
        + 'L.Date2, L.InvQty, ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionFinishedF X WHERE X.PMFRowID = L.RowID), '
        + '0) AS InvQtyDone INTO [' + @T + '] FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderF L ON L.MRowID = '
        + 'G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = L.FItemID WHERE ISNULL(L.Date1, G.DocumentDate) BETWEEN '
        + '@Date1 AND @Date2 AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND (ISNULL(@CreatorID, '
        + ''''') = '''' OR G.CreatorID LIKE @CreatorID) AND (ISNULL(@FItemID, '''') = '''' OR L.FItemID LIKE @FItemID) ORDER '
        + 'BY L.Date1, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @FItemID nvarchar(50), @CreatorID nvarchar(50), @StageID nvarchar(50), @iOption tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @FItemID = @FItemID, @CreatorID = @CreatorID, @StageID = @StageID, @iOption = @iOption
END
GO
-- Order materials due from @Date1 to @Date2 with what was issued (PMY32).
CREATE PROCEDURE PM_rptProductionOrderPlanM @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @MItemID nvarchar(50) = '', @CreatorID nvarchar(50) = '', @StageID nvarchar(50) = '',
    @iOption tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionOrderPlanM'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID AS PMID, G.DocumentDate, G.ObjectID, L.MItemID AS ItemID, I.ItemName, I.InvUMID, L.Date1, '
        + 'L.Date2, L.InvQty, ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionMExportDetail X WHERE X.PMDRowID = '
        + 'L.RowID), 0) AS InvQtyDone INTO [' + @T + '] FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderM L ON '
        + 'L.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = L.MItemID WHERE ISNULL(L.Date1, G.DocumentDate) '
        + 'BETWEEN @Date1 AND @Date2 AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND '
        + '(ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) AND (ISNULL(@MItemID, '''') = '''' OR L.MItemID '
        + 'LIKE @MItemID) ORDER BY L.Date1, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @MItemID nvarchar(50), @CreatorID nvarchar(50), @StageID nvarchar(50), @iOption tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @MItemID = @MItemID, @CreatorID = @CreatorID, @StageID = @StageID, @iOption = @iOption
END
GO
-- Plans' products from @Date1 to @Date2 with what orders took (PMY26).
CREATE PROCEDURE PM_rptProductionPlanPlan @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @FItemID nvarchar(50) = '', @CreatorID nvarchar(50) = '', @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionPlanPlan'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID AS PPID, G.DocumentDate, G.ObjectID, L.FItemID AS ItemID, I.ItemName, I.InvUMID, L.Date1, '
        + 'L.Date2, L.InvQty, ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionOrderF X WHERE X.PPPRowID = L.RowID), 0) '
        + 'AS InvQtyPM INTO [' + @T + '] FROM PM_tblProductionPlan G INNER JOIN PM_tblProductionPlanF L ON L.MRowID = G.MRowID '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = L.FItemID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 AND '
        + '(ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND (ISNULL(@FItemID, '''') = '''' OR L.FItemID LIKE '
        + '@FItemID) AND (ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) ORDER BY G.DocumentDate, '
        + 'G.DocumentID, L.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @FItemID nvarchar(50), @CreatorID nvarchar(50)', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @FItemID = @FItemID, @CreatorID = @CreatorID
END
GO
-- Sales order lines from @Date1 to @Date2 with what plans, orders and receipts took of them (PMS07).
CREATE PROCEDURE PM_rptProductionSOP @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @SOID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @CreatorID nvarchar(50) = '', @ItemID nvarchar(50) = '',
    @iOption tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionSOP'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID AS SOID, G.DocumentDate, G.CusObjectID AS ObjectID, D.ItemID, I.ItemName, I.InvUMID, '
        + 'D.InvQty AS InvQtySO, ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionPlanF X WHERE X.SODRowID = D.RowID), '
        + '0) AS InvQtyPP, ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionOrderF X WHERE X.SODRowID = D.RowID), 0) AS '
        + 'InvQtyPM, ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R INNER JOIN PM_tblProductionOrderF X '
        + 'ON X.RowID = R.PMFRowID WHERE X.SODRowID = D.RowID), 0) AS InvQtyPF INTO [' + @T + '] FROM SI_tblSellingOrder G INNER '
        + 'JOIN SI_tblSellingOrderDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID '
        + 'WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@SOID, '''') = '''' OR G.DocumentID LIKE @SOID) AND '
        + '(ISNULL(@ObjectID, '''') = '''' OR G.CusObjectID LIKE @ObjectID) AND (ISNULL(@CreatorID, '''') = '''' OR '
        + 'G.CreatorID LIKE @CreatorID) AND (ISNULL(@ItemID, '''') = '''' OR D.ItemID LIKE @ItemID) ORDER BY G.DocumentDate, '
        + 'G.DocumentID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50), @ObjectID nvarchar(50), @CreatorID nvarchar(50), @ItemID nvarchar(50), @iOption tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @SOID = @SOID, @ObjectID = @ObjectID, @CreatorID = @CreatorID, @ItemID = @ItemID, @iOption = @iOption
END
GO
-- Sales order lines from @Date1 to @Date2 with what plans, orders and receipts took of them (PMS06).
CREATE PROCEDURE PM_rptProductionSOB @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @SOID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @CreatorID nvarchar(50) = '', @ItemID nvarchar(50) = '',
    @iOption tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionSOB'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID AS SOID, G.DocumentDate, G.CusObjectID AS ObjectID, D.ItemID, I.ItemName, I.InvUMID, '
        + 'D.InvQty AS InvQtySO, ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionPlanF X WHERE X.SODRowID = D.RowID), '
        + '0) AS InvQtyPP, ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionOrderF X WHERE X.SODRowID = D.RowID), 0) AS '
        + 'InvQtyPM, ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R INNER JOIN PM_tblProductionOrderF X '
        + 'ON X.RowID = R.PMFRowID WHERE X.SODRowID = D.RowID), 0) AS InvQtyPF INTO [' + @T + '] FROM SI_tblSellingOrder G INNER '
        + 'JOIN SI_tblSellingOrderDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID '
        + 'WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@SOID, '''') = '''' OR G.DocumentID LIKE @SOID) AND '
        + '(ISNULL(@ObjectID, '''') = '''' OR G.CusObjectID LIKE @ObjectID) AND (ISNULL(@CreatorID, '''') = '''' OR '
        + 'G.CreatorID LIKE @CreatorID) AND (ISNULL(@ItemID, '''') = '''' OR D.ItemID LIKE @ItemID) ORDER BY G.DocumentDate, '
        + 'G.DocumentID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @SOID nvarchar(50), @ObjectID nvarchar(50), @CreatorID nvarchar(50), @ItemID nvarchar(50), @iOption tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @SOID = @SOID, @ObjectID = @ObjectID, @CreatorID = @CreatorID, @ItemID = @ItemID, @iOption = @iOption
END
GO
-- Materials the open orders still need: required, issued, and the stock on hand (PMYB9).
CREATE PROCEDURE PM_rptProductionMaterialReCalc @SessionID nvarchar(50) = '', @ItemID nvarchar(50) = '', @iOption tinyint = 0,
    @IsChecked bit = 0, @IsDetail bit = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionMaterialReCalc'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT M.MItemID AS ItemID, I.ItemName, I.InvUMID, SUM(M.InvQty) AS InvQtyPM, SUM(ISNULL((SELECT '
        + 'SUM(E.InvQty) FROM PM_tblProductionMExportDetail E WHERE E.PMDRowID = M.RowID), 0)) AS InvQtyME, '
        + 'ISNULL((SELECT SUM(V.InvQty) FROM IV_vwInventoryMove V WHERE V.ItemID = M.MItemID), 0) AS InvQtyBal INTO [' + @T + '] '
        + 'FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderM M ON M.MRowID = G.MRowID LEFT JOIN '
        + 'CF_tblItemList I ON I.ItemID = M.MItemID WHERE G.IsClosed = 0 AND (ISNULL(@ItemID, '''') = '''' OR M.MItemID '
        + 'LIKE @ItemID) GROUP BY M.MItemID, I.ItemName, I.InvUMID ORDER BY M.MItemID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @ItemID nvarchar(50), @iOption tinyint, @IsChecked bit, @IsDetail bit', @SessionID = @SessionID, @ItemID = @ItemID, @iOption = @iOption, @IsChecked = @IsChecked, @IsDetail = @IsDetail
END
GO
-- The products of material plans dated @Date1 to @Date2 (EntryID: one document), from the lists' menu.
CREATE PROCEDURE PM_rptProductionMaterialPBS @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @EntryID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @ExecutorID nvarchar(50) = '', @CreatorID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @IsChecked bit = 0, @iOption tinyint = 0, @iDetail int = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionMaterialPBS'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID, G.DocumentDate, G.ObjectID, L.FItemID AS ItemID, I.ItemName, I.InvUMID, L.InvQty INTO [' + @T + '] '
        + 'FROM PM_tblProductionMaterial G INNER JOIN PM_tblProductionMaterialF L ON L.MRowID = G.MRowID LEFT JOIN '
        + 'CF_tblItemList I ON I.ItemID = L.FItemID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@EntryID, '
        + ''''') = '''' OR G.DocumentID LIKE @EntryID) AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND '
        + '(ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) AND (ISNULL(@ItemID, '''') = '''' OR L.FItemID '
        + 'LIKE @ItemID) ORDER BY G.DocumentDate, G.DocumentID, L.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EntryID nvarchar(50), @ObjectID nvarchar(50), @ExecutorID nvarchar(50), @CreatorID nvarchar(50), @ItemID nvarchar(50), @IsChecked bit, @iOption tinyint, @iDetail int', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @EntryID = @EntryID, @ObjectID = @ObjectID, @ExecutorID = @ExecutorID, @CreatorID = @CreatorID, @ItemID = @ItemID, @IsChecked = @IsChecked, @iOption = @iOption, @iDetail = @iDetail
END
GO
-- The materials of material plans (required, on hand, to buy) dated @Date1 to @Date2 (EntryID: one document), from the lists' menu.
CREATE PROCEDURE PM_rptProductionMaterialPBO @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @EntryID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @ExecutorID nvarchar(50) = '', @CreatorID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @IsChecked bit = 0, @iOption tinyint = 0, @iDetail int = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionMaterialPBO'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID, G.DocumentDate, G.ObjectID, L.MItemID AS ItemID, I.ItemName, I.InvUMID, L.InvQty, '
        + 'L.InvQtyDM, L.InvQtyBA INTO [' + @T + '] FROM PM_tblProductionMaterial G INNER JOIN PM_tblProductionMaterialM L ON '
        + 'L.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = L.MItemID WHERE G.DocumentDate BETWEEN @Date1 '
        + 'AND @Date2 AND (ISNULL(@EntryID, '''') = '''' OR G.DocumentID LIKE @EntryID) AND (ISNULL(@ObjectID, '''') = '''' '
        + 'OR G.ObjectID LIKE @ObjectID) AND (ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) AND '
        + '(ISNULL(@ItemID, '''') = '''' OR L.MItemID LIKE @ItemID) ORDER BY G.DocumentDate, G.DocumentID, L.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EntryID nvarchar(50), @ObjectID nvarchar(50), @ExecutorID nvarchar(50), @CreatorID nvarchar(50), @ItemID nvarchar(50), @IsChecked bit, @iOption tinyint, @iDetail int', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @EntryID = @EntryID, @ObjectID = @ObjectID, @ExecutorID = @ExecutorID, @CreatorID = @CreatorID, @ItemID = @ItemID, @IsChecked = @IsChecked, @iOption = @iOption, @iDetail = @iDetail
END
GO
-- The products of plans (required, on hand, reserved, to make) dated @Date1 to @Date2 (EntryID: one document), from the lists' menu.
CREATE PROCEDURE PM_rptProductionPlanPPP @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @EntryID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @ExecutorID nvarchar(50) = '', @CreatorID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @IsChecked bit = 0, @iOption tinyint = 0, @iDetail int = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionPlanPPP'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID, G.DocumentDate, G.ObjectID, L.FItemID AS ItemID, I.ItemName, I.InvUMID, L.InvQty, '
        + 'L.InvQtyRQ, L.InvQtyBA, L.InvQtyRS INTO [' + @T + '] FROM PM_tblProductionPlan G INNER JOIN PM_tblProductionPlanP L ON '
        + 'L.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = L.FItemID WHERE G.DocumentDate BETWEEN @Date1 '
        + 'AND @Date2 AND (ISNULL(@EntryID, '''') = '''' OR G.DocumentID LIKE @EntryID) AND (ISNULL(@ObjectID, '''') = '''' '
        + 'OR G.ObjectID LIKE @ObjectID) AND (ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) AND '
        + '(ISNULL(@ItemID, '''') = '''' OR L.FItemID LIKE @ItemID) ORDER BY G.DocumentDate, G.DocumentID, L.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EntryID nvarchar(50), @ObjectID nvarchar(50), @ExecutorID nvarchar(50), @CreatorID nvarchar(50), @ItemID nvarchar(50), @IsChecked bit, @iOption tinyint, @iDetail int', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @EntryID = @EntryID, @ObjectID = @ObjectID, @ExecutorID = @ExecutorID, @CreatorID = @CreatorID, @ItemID = @ItemID, @IsChecked = @IsChecked, @iOption = @iOption, @iDetail = @iDetail
END
GO
-- The materials of plans dated @Date1 to @Date2 (EntryID: one document), from the lists' menu.
CREATE PROCEDURE PM_rptProductionPlanPPM @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @EntryID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @ExecutorID nvarchar(50) = '', @CreatorID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @IsChecked bit = 0, @iOption tinyint = 0, @iDetail int = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionPlanPPM'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID, G.DocumentDate, G.ObjectID, L.MItemID AS ItemID, I.ItemName, I.InvUMID, L.InvQty INTO [' + @T + '] '
        + 'FROM PM_tblProductionPlan G INNER JOIN PM_tblProductionPlanM L ON L.MRowID = G.MRowID LEFT JOIN '
        + 'CF_tblItemList I ON I.ItemID = L.MItemID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@EntryID, '
        + ''''') = '''' OR G.DocumentID LIKE @EntryID) AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND '
        + '(ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) AND (ISNULL(@ItemID, '''') = '''' OR L.MItemID '
        + 'LIKE @ItemID) ORDER BY G.DocumentDate, G.DocumentID, L.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EntryID nvarchar(50), @ObjectID nvarchar(50), @ExecutorID nvarchar(50), @CreatorID nvarchar(50), @ItemID nvarchar(50), @IsChecked bit, @iOption tinyint, @iDetail int', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @EntryID = @EntryID, @ObjectID = @ObjectID, @ExecutorID = @ExecutorID, @CreatorID = @CreatorID, @ItemID = @ItemID, @IsChecked = @IsChecked, @iOption = @iOption, @iDetail = @iDetail
END
GO
-- The plans' products with what orders took dated @Date1 to @Date2 (EntryID: one document), from the lists' menu.
CREATE PROCEDURE PM_rptProductionPlanPPR @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @EntryID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @ExecutorID nvarchar(50) = '', @CreatorID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @IsChecked bit = 0, @iOption tinyint = 0, @iDetail int = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionPlanPPR'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID, G.DocumentDate, G.ObjectID, L.FItemID AS ItemID, I.ItemName, I.InvUMID, L.InvQty, '
        + 'ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionOrderF X WHERE X.PPPRowID = L.RowID), 0) AS InvQtyPM INTO [' + @T + '] '
        + 'FROM PM_tblProductionPlan G INNER JOIN PM_tblProductionPlanF L ON L.MRowID = G.MRowID LEFT JOIN '
        + 'CF_tblItemList I ON I.ItemID = L.FItemID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@EntryID, '
        + ''''') = '''' OR G.DocumentID LIKE @EntryID) AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND '
        + '(ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) AND (ISNULL(@ItemID, '''') = '''' OR L.FItemID '
        + 'LIKE @ItemID) ORDER BY G.DocumentDate, G.DocumentID, L.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EntryID nvarchar(50), @ObjectID nvarchar(50), @ExecutorID nvarchar(50), @CreatorID nvarchar(50), @ItemID nvarchar(50), @IsChecked bit, @iOption tinyint, @iDetail int', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @EntryID = @EntryID, @ObjectID = @ObjectID, @ExecutorID = @ExecutorID, @CreatorID = @CreatorID, @ItemID = @ItemID, @IsChecked = @IsChecked, @iOption = @iOption, @iDetail = @iDetail
END
GO
-- The orders' materials with what was issued dated @Date1 to @Date2 (EntryID: one document), from the lists' menu.
CREATE PROCEDURE PM_rptProductionOrderPMM @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @EntryID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @ExecutorID nvarchar(50) = '', @CreatorID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @IsChecked bit = 0, @iOption tinyint = 0, @iDetail int = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionOrderPMM'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID, G.DocumentDate, G.ObjectID, L.MItemID AS ItemID, I.ItemName, I.InvUMID, L.InvQty, '
        + 'ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionMExportDetail X WHERE X.PMDRowID = L.RowID), 0) AS InvQtyME '
        + 'INTO [' + @T + '] FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderM L ON L.MRowID = G.MRowID LEFT JOIN '
        + 'CF_tblItemList I ON I.ItemID = L.MItemID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@EntryID, '
        + ''''') = '''' OR G.DocumentID LIKE @EntryID) AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND '
        + '(ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) AND (ISNULL(@ItemID, '''') = '''' OR L.MItemID '
        + 'LIKE @ItemID) ORDER BY G.DocumentDate, G.DocumentID, L.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EntryID nvarchar(50), @ObjectID nvarchar(50), @ExecutorID nvarchar(50), @CreatorID nvarchar(50), @ItemID nvarchar(50), @IsChecked bit, @iOption tinyint, @iDetail int', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @EntryID = @EntryID, @ObjectID = @ObjectID, @ExecutorID = @ExecutorID, @CreatorID = @CreatorID, @ItemID = @ItemID, @IsChecked = @IsChecked, @iOption = @iOption, @iDetail = @iDetail
END
GO
-- The orders' products with what was received dated @Date1 to @Date2 (EntryID: one document), from the lists' menu.
CREATE PROCEDURE PM_rptProductionOrderPMS @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @EntryID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @ExecutorID nvarchar(50) = '', @CreatorID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @IsChecked bit = 0, @iOption tinyint = 0, @iDetail int = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionPMS'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID, G.DocumentDate, G.ObjectID, L.FItemID AS ItemID, I.ItemName, I.InvUMID, L.InvQty, '
        + 'ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionFinishedF X WHERE X.PMFRowID = L.RowID), 0) AS InvQtyPF '
        + 'INTO [' + @T + '] FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderF L ON L.MRowID = G.MRowID LEFT JOIN '
        + 'CF_tblItemList I ON I.ItemID = L.FItemID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@EntryID, '
        + ''''') = '''' OR G.DocumentID LIKE @EntryID) AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND '
        + '(ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) AND (ISNULL(@ItemID, '''') = '''' OR L.FItemID '
        + 'LIKE @ItemID) ORDER BY G.DocumentDate, G.DocumentID, L.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EntryID nvarchar(50), @ObjectID nvarchar(50), @ExecutorID nvarchar(50), @CreatorID nvarchar(50), @ItemID nvarchar(50), @IsChecked bit, @iOption tinyint, @iDetail int', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @EntryID = @EntryID, @ObjectID = @ObjectID, @ExecutorID = @ExecutorID, @CreatorID = @CreatorID, @ItemID = @ItemID, @IsChecked = @IsChecked, @iOption = @iOption, @iDetail = @iDetail
END
GO
-- The orders' materials still to issue dated @Date1 to @Date2 (EntryID: one document), from the lists' menu.
CREATE PROCEDURE PM_rptProductionOrderPMR @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @EntryID nvarchar(50) = '', @ObjectID nvarchar(50) = '', @ExecutorID nvarchar(50) = '', @CreatorID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @IsChecked bit = 0, @iOption tinyint = 0, @iDetail int = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionOrderPMR'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID, G.DocumentDate, G.ObjectID, L.MItemID AS ItemID, I.ItemName, I.InvUMID, L.InvQty, '
        + 'L.InvQty - ISNULL((SELECT SUM(X.InvQty) FROM PM_tblProductionMExportDetail X WHERE X.PMDRowID = L.RowID), 0) '
        + 'AS InvQtyRM INTO [' + @T + '] FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderM L ON L.MRowID = G.MRowID '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = L.MItemID WHERE G.DocumentDate BETWEEN @Date1 AND @Date2 AND '
        + '(ISNULL(@EntryID, '''') = '''' OR G.DocumentID LIKE @EntryID) AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID '
        + 'LIKE @ObjectID) AND (ISNULL(@CreatorID, '''') = '''' OR G.CreatorID LIKE @CreatorID) AND (ISNULL(@ItemID, '''') = '
        + ''''' OR L.MItemID LIKE @ItemID) ORDER BY G.DocumentDate, G.DocumentID, L.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @EntryID nvarchar(50), @ObjectID nvarchar(50), @ExecutorID nvarchar(50), @CreatorID nvarchar(50), @ItemID nvarchar(50), @IsChecked bit, @iOption tinyint, @iDetail int', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @EntryID = @EntryID, @ObjectID = @ObjectID, @ExecutorID = @ExecutorID, @CreatorID = @CreatorID, @ItemID = @ItemID, @IsChecked = @IsChecked, @iOption = @iOption, @iDetail = @iDetail
END
GO
-- The orders of the comparison with the processor (OY19); their products and materials follow in ...F and ...M.
CREATE PROCEDURE PM_rptProductionConfront @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @iData tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_PM_tmpProductionConfront'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID AS PMID, G.DocumentDate, G.TransID, G.ObjectID, O.ObjectName INTO [' + @T + '] FROM '
        + 'PM_tblProductionOrder G LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID WHERE G.DocumentDate <= '
        + '@Date2 AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @iData tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @iData = @iData
    EXEC ('DROP TABLE IF EXISTS [' + @T + 'F]')
    EXEC ('DROP TABLE IF EXISTS [' + @T + 'M]')
    SET @SQL = 'SELECT F.MRowID, F.FItemID AS ItemID, I.ItemName, I.InvUMID, F.InvQty AS InvQtyPM, ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R '
        + 'INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = F.RowID AND H.DocumentDate BETWEEN @Date1 AND @Date2), 0) AS InvQtyPF '
        + 'INTO [' + @T + 'F] FROM PM_tblProductionOrderF F LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID WHERE F.MRowID IN (SELECT MRowID FROM [' + @T + '])'
    EXEC sp_executesql @SQL, N'@Date1 datetime, @Date2 datetime', @Date1 = @Date1, @Date2 = @Date2
    SET @SQL = 'SELECT M.MRowID, M.MItemID AS ItemID, I.ItemName, I.InvUMID, SUM(M.InvQty) AS InvQtyPM, ISNULL((SELECT SUM(E.InvQty) FROM PM_tblProductionMExportDetail E '
        + 'WHERE E.PMMRowID = M.MRowID AND E.ItemID = M.MItemID), 0) AS InvQtyME, ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedM R '
        + 'WHERE R.PMMRowID = M.MRowID AND R.MItemID = M.MItemID), 0) AS InvQtyPF INTO [' + @T + 'M] FROM PM_tblProductionOrderM M '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID WHERE M.MRowID IN (SELECT MRowID FROM [' + @T + ']) GROUP BY M.MRowID, M.MItemID, I.ItemName, I.InvUMID'
    EXEC sp_executesql @SQL
END
GO
-- Posting to the ledger (GJ_frmRePost, GJ_spJournalEntry_Post) of the processed goods received (OF) dated @Date1..@Date2:
-- their cost from the lines' other account to the stock account, the processing fee (to ExpAcctID, else the stock account)
-- and its VAT billed to the debt account; a return (OT, IsOT) the other way round. Through GJ_spJournalEntry_Write.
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
    UPDATE #L SET DrAcctID = CrAcctID, CrAcctID = DrAcctID WHERE MRowID IN (SELECT MRowID FROM PM_tblProductionFinished WHERE IsOT = 1)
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
