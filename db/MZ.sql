-- MZ: costing (012): the period data the costing runs read (work in progress, unit norms, standard factors, planned
-- costs), each by period, branch and item (MZ_frmPeriodData); the runs and reports are filled by procedures.
CREATE TABLE MZ_tblUnFinished (
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    JobID nvarchar(50) NOT NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Ratio decimal(28, 4) NOT NULL DEFAULT 0,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (PeriodID, BranchID, ItemID, JobID)
)
GO
CREATE TABLE MZ_tblUnitNorm (
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    Amount621 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount622 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount627 decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (PeriodID, BranchID, ItemID)
)
GO
CREATE TABLE MZ_tblStdFactor (
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    JobID nvarchar(50) NOT NULL,
    Factor decimal(28, 6) NOT NULL DEFAULT 1,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (PeriodID, BranchID, ItemID, JobID)
)
GO
CREATE TABLE MZ_tblRatioZ (
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    JobID nvarchar(50) NOT NULL,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE(),
    PRIMARY KEY (PeriodID, BranchID, ItemID, JobID)
)
GO
-- The rows of a period and branch, with the item's and job's names.
CREATE PROCEDURE MZ_spUnFinished_Load @PeriodID nvarchar(7), @BranchID nvarchar(50)
AS
    SELECT U.ItemID, I.ItemName, U.JobID, J.JobName, U.InvQty, U.Ratio, U.Amount
    FROM MZ_tblUnFinished U LEFT JOIN CF_tblItemList I ON I.ItemID = U.ItemID LEFT JOIN CF_tblJobList J ON J.JobID = U.JobID
    WHERE (U.PeriodID = @PeriodID) AND (U.BranchID = @BranchID) ORDER BY U.ItemID
GO
CREATE PROCEDURE MZ_spUnitNorm_Load @PeriodID nvarchar(7), @BranchID nvarchar(50)
AS
    SELECT U.ItemID, I.ItemName, U.Amount621, U.Amount622, U.Amount627
    FROM MZ_tblUnitNorm U LEFT JOIN CF_tblItemList I ON I.ItemID = U.ItemID
    WHERE (U.PeriodID = @PeriodID) AND (U.BranchID = @BranchID) ORDER BY U.ItemID
GO
CREATE PROCEDURE MZ_spStdFactor_Load @PeriodID nvarchar(7), @BranchID nvarchar(50)
AS
    SELECT U.ItemID, I.ItemName, U.JobID, J.JobName, U.Factor
    FROM MZ_tblStdFactor U LEFT JOIN CF_tblItemList I ON I.ItemID = U.ItemID LEFT JOIN CF_tblJobList J ON J.JobID = U.JobID
    WHERE (U.PeriodID = @PeriodID) AND (U.BranchID = @BranchID) ORDER BY U.ItemID
GO
CREATE PROCEDURE MZ_spRatioZ_Load @PeriodID nvarchar(7), @BranchID nvarchar(50)
AS
    SELECT U.ItemID, I.ItemName, U.JobID, J.JobName, U.Amount
    FROM MZ_tblRatioZ U LEFT JOIN CF_tblItemList I ON I.ItemID = U.ItemID LEFT JOIN CF_tblJobList J ON J.JobID = U.JobID
    WHERE (U.PeriodID = @PeriodID) AND (U.BranchID = @BranchID) ORDER BY U.ItemID
GO
-- The period data's lines staged under @SessionID (MZ_frmPeriodData: SPName & "Tmp_Save"), then the period and branch's rows
-- replaced by them (SPName & "_Save").
CREATE TABLE MZ_tblPeriodDataTmp (
    SessionID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Ratio decimal(28, 4) NOT NULL DEFAULT 0,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    Amount621 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount622 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount627 decimal(28, 4) NOT NULL DEFAULT 0,
    Factor decimal(28, 6) NOT NULL DEFAULT 1
)
GO
CREATE PROCEDURE MZ_spUnFinishedTmp_Save @ItemID nvarchar(50), @JobID nvarchar(50), @InvQty decimal(28, 4), @Ratio decimal(28, 4), @Amount decimal(28, 4),
    @SessionID nvarchar(50)
AS
    INSERT INTO MZ_tblPeriodDataTmp (SessionID, ItemID, JobID, InvQty, Ratio, Amount)
    VALUES (@SessionID, @ItemID, ISNULL(@JobID, ''), ISNULL(@InvQty, 0), ISNULL(@Ratio, 0), ISNULL(@Amount, 0))
GO
CREATE PROCEDURE MZ_spUnFinished_Save @PeriodID nvarchar(7), @BranchID nvarchar(50), @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM MZ_tblUnFinished WHERE PeriodID = @PeriodID AND BranchID = @BranchID
    INSERT INTO MZ_tblUnFinished (PeriodID, BranchID, ItemID, JobID, InvQty, Ratio, Amount, CreatorID)
    SELECT @PeriodID, @BranchID, ItemID, JobID, SUM(InvQty), MAX(Ratio), SUM(Amount), @CreatorID FROM MZ_tblPeriodDataTmp
    WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> '' GROUP BY ItemID, JobID
    DELETE FROM MZ_tblPeriodDataTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE MZ_spUnitNormTmp_Save @ItemID nvarchar(50), @Amount621 decimal(28, 4), @Amount622 decimal(28, 4), @Amount627 decimal(28, 4),
    @SessionID nvarchar(50)
AS
    INSERT INTO MZ_tblPeriodDataTmp (SessionID, ItemID, Amount621, Amount622, Amount627)
    VALUES (@SessionID, @ItemID, ISNULL(@Amount621, 0), ISNULL(@Amount622, 0), ISNULL(@Amount627, 0))
GO
CREATE PROCEDURE MZ_spUnitNorm_Save @PeriodID nvarchar(7), @BranchID nvarchar(50), @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM MZ_tblUnitNorm WHERE PeriodID = @PeriodID AND BranchID = @BranchID
    INSERT INTO MZ_tblUnitNorm (PeriodID, BranchID, ItemID, Amount621, Amount622, Amount627, CreatorID)
    SELECT @PeriodID, @BranchID, ItemID, MAX(Amount621), MAX(Amount622), MAX(Amount627), @CreatorID FROM MZ_tblPeriodDataTmp
    WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> '' GROUP BY ItemID
    DELETE FROM MZ_tblPeriodDataTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE MZ_spStdFactorTmp_Save @ItemID nvarchar(50), @JobID nvarchar(50), @Factor decimal(28, 6), @SessionID nvarchar(50)
AS
    INSERT INTO MZ_tblPeriodDataTmp (SessionID, ItemID, JobID, Factor) VALUES (@SessionID, @ItemID, ISNULL(@JobID, ''), ISNULL(@Factor, 1))
GO
CREATE PROCEDURE MZ_spStdFactor_Save @PeriodID nvarchar(7), @BranchID nvarchar(50), @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM MZ_tblStdFactor WHERE PeriodID = @PeriodID AND BranchID = @BranchID
    INSERT INTO MZ_tblStdFactor (PeriodID, BranchID, ItemID, JobID, Factor, CreatorID)
    SELECT @PeriodID, @BranchID, ItemID, JobID, MAX(Factor), @CreatorID FROM MZ_tblPeriodDataTmp
    WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> '' GROUP BY ItemID, JobID
    DELETE FROM MZ_tblPeriodDataTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE MZ_spRatioZTmp_Save @ItemID nvarchar(50), @JobID nvarchar(50), @Amount decimal(28, 4), @SessionID nvarchar(50)
AS
    INSERT INTO MZ_tblPeriodDataTmp (SessionID, ItemID, JobID, Amount) VALUES (@SessionID, @ItemID, ISNULL(@JobID, ''), ISNULL(@Amount, 0))
GO
CREATE PROCEDURE MZ_spRatioZ_Save @PeriodID nvarchar(7), @BranchID nvarchar(50), @CreatorID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM MZ_tblRatioZ WHERE PeriodID = @PeriodID AND BranchID = @BranchID
    INSERT INTO MZ_tblRatioZ (PeriodID, BranchID, ItemID, JobID, Amount, CreatorID)
    SELECT @PeriodID, @BranchID, ItemID, JobID, SUM(Amount), @CreatorID FROM MZ_tblPeriodDataTmp
    WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> '' GROUP BY ItemID, JobID
    DELETE FROM MZ_tblPeriodDataTmp WHERE SessionID = @SessionID
END
GO
-- The costing runs' results (MZ_frmCostRun): each cost centre's cost of a period by element (materials 621, labour 622,
-- overheads 627) with its work in progress, and what each product's output took of it; Method B (standard cost from
-- the bill of materials), N (norm method), C (mixed method).
CREATE TABLE MZ_tblCostJob (
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    iData tinyint NOT NULL DEFAULT 1,
    Method nvarchar(1) NOT NULL,
    JobID nvarchar(50) NOT NULL,
    WIPBegin decimal(28, 4) NOT NULL DEFAULT 0,
    Amount621 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount622 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount627 decimal(28, 4) NOT NULL DEFAULT 0,
    WIPEnd decimal(28, 4) NOT NULL DEFAULT 0
)
GO
CREATE TABLE MZ_tblCost (
    PeriodID nvarchar(7) NOT NULL,
    BranchID nvarchar(50) NOT NULL,
    iData tinyint NOT NULL DEFAULT 1,
    Method nvarchar(1) NOT NULL,
    JobID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NOT NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Amount621 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount622 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount627 decimal(28, 4) NOT NULL DEFAULT 0,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    UnitCost decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- The unit cost of each material at @Date2 (MZ_spMaterialCost; the production issues of MZ_ftProductionLine).
CREATE FUNCTION MZ_ftMaterialCost (@Date2 datetime, @iData tinyint)
RETURNS TABLE
AS
RETURN (
    SELECT ItemID, CASE WHEN SUM(InvQty) = 0 THEN 0 ELSE ROUND(SUM(Amount) / SUM(InvQty), 4) END AS InvCost FROM (
        SELECT D.ItemID, D.InvQty, D.CostAmt AS Amount FROM IV_tblIEInventory G INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = G.MRowID
        WHERE G.TransID = 'II' AND G.iData = @iData AND CONVERT(date, G.DocumentDate) <= CONVERT(date, @Date2)
        UNION ALL
        SELECT D.ItemID, D.InvQty, D.BaseAmtBefVAT FROM PI_tblPurchasingItem G INNER JOIN PI_tblPurchasingItemDetail D ON D.MRowID = G.MRowID
        WHERE CONVERT(date, G.DocumentDate) <= CONVERT(date, @Date2)) X
    GROUP BY ItemID
)
GO
-- The period's production documents as the costing takes them: the finished goods received (PF) as receipts (II) in the cost
-- centre their receipt names, else their product's; the materials issued to the orders (ME), less those returned (MI), as
-- issues (IE) at their unit cost, in the cost centre of the order's receipts, else of its products.
CREATE FUNCTION MZ_ftProductionLine (@Date1 datetime, @Date2 datetime, @iData tinyint)
RETURNS TABLE
AS
RETURN (
    SELECT 'II' AS TransID, G.BranchID, ISNULL(NULLIF(G.JobID, ''), I.JobID) AS JobID, G.DocumentID, G.DocumentDate, D.RowID, D.FItemID AS ItemID,
        D.StoreID, D.InvQty, D.InvCost, D.CostAmt
    FROM PM_tblProductionFinished G INNER JOIN PM_tblProductionFinishedF D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID
    WHERE G.TransID = 'PF' AND G.iData = @iData AND CONVERT(date, G.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
    UNION ALL
    SELECT 'IE', M.BranchID, ISNULL((SELECT MAX(ISNULL(NULLIF(P.JobID, ''), I.JobID)) FROM PM_tblProductionFinishedF F
            INNER JOIN PM_tblProductionFinished P ON P.MRowID = F.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
            WHERE F.PMMRowID = M.PMMRowID AND P.TransID = 'PF'),
        (SELECT MAX(I.JobID) FROM PM_tblProductionOrderF F INNER JOIN CF_tblItemList I ON I.ItemID = F.FItemID WHERE F.MRowID = M.PMMRowID)),
        M.DocumentID, M.DocumentDate, M.RowID, M.ItemID, M.StoreID, M.InvQty, ISNULL(C.InvCost, 0), ROUND(M.InvQty * ISNULL(C.InvCost, 0), 4)
    FROM (SELECT G.BranchID, G.DocumentID, G.DocumentDate, D.RowID, D.PMMRowID, D.ItemID, D.StoreID, D.InvQty
        FROM PM_tblProductionMExport G INNER JOIN PM_tblProductionMExportDetail D ON D.MRowID = G.MRowID WHERE G.TransID = 'ME'
        UNION ALL
        SELECT G.BranchID, G.DocumentID, G.DocumentDate, D.RowID, D.PMMRowID, D.ItemID, D.StoreID, -D.InvQty
        FROM PM_tblProductionMImport G INNER JOIN PM_tblProductionMImportDetail D ON D.MRowID = G.MRowID WHERE G.TransID = 'MI') M
        LEFT JOIN dbo.MZ_ftMaterialCost(@Date2, @iData) C ON C.ItemID = M.ItemID
    WHERE CONVERT(date, M.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
)
GO
-- The period's cost and output for the runs, into the caller's #JobCost and #Output: materials are the stock issues (IE) and
-- the production issues to a cost centre, labour and overheads the journal lines on 622 and 627 by cost centre (the transfer
-- MZT aside), work in progress the period data (MZ_tblUnFinished) of the period before and of this one, output the stock
-- receipts (II) and the finished goods received from a cost centre; for the branches picked under @SessionID.
CREATE PROCEDURE MZ_spCostBase @SessionID nvarchar(50), @PeriodID nvarchar(7), @iData tinyint
AS
BEGIN
    DECLARE @Date1 datetime, @Date2 datetime, @PrevID nvarchar(7)
    SELECT @Date1 = Date1, @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID
    SELECT @PrevID = MAX(PeriodID) FROM AP_tblPeriodList WHERE PeriodID < @PeriodID
    INSERT INTO #JobCost (BranchID, JobID, WIPBegin, Amount621, Amount622, Amount627, WIPEnd)
    SELECT BranchID, JobID, SUM(WIPBegin), SUM(Amount621), SUM(Amount622), SUM(Amount627), SUM(WIPEnd) FROM (
        SELECT G.BranchID, D.JobID, 0 AS WIPBegin, D.CostAmt AS Amount621, 0 AS Amount622, 0 AS Amount627, 0 AS WIPEnd
        FROM IV_tblIEInventory G INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = G.MRowID
        WHERE G.TransID = 'IE' AND G.iData = @iData AND CONVERT(date, G.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
        UNION ALL
        SELECT G.BranchID, D.JobID, 0, 0, CASE WHEN D.AccountID LIKE '622%' THEN D.Debit - D.Credit ELSE 0 END,
            CASE WHEN D.AccountID LIKE '627%' THEN D.Debit - D.Credit ELSE 0 END, 0
        FROM GJ_tblJournalEntry G INNER JOIN GJ_tblJournalEntryDetail D ON D.MRowID = G.MRowID
        WHERE G.TransID <> 'MZT' AND G.iData = @iData AND (D.AccountID LIKE '622%' OR D.AccountID LIKE '627%')
            AND CONVERT(date, G.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
        UNION ALL
        SELECT BranchID, JobID, 0, CostAmt, 0, 0, 0 FROM dbo.MZ_ftProductionLine(@Date1, @Date2, @iData) WHERE TransID = 'IE'
        UNION ALL
        SELECT BranchID, JobID, Amount, 0, 0, 0, 0 FROM MZ_tblUnFinished WHERE PeriodID = @PrevID
        UNION ALL
        SELECT BranchID, JobID, 0, 0, 0, 0, Amount FROM MZ_tblUnFinished WHERE PeriodID = @PeriodID) X
    WHERE ISNULL(JobID, '') <> '' AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    GROUP BY BranchID, JobID
    INSERT INTO #Output (BranchID, JobID, ItemID, InvQty)
    SELECT BranchID, JobID, ItemID, SUM(InvQty) FROM (
        SELECT G.BranchID, D.JobID, D.ItemID, D.InvQty FROM IV_tblIEInventory G INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = G.MRowID
        WHERE G.TransID = 'II' AND G.iData = @iData AND CONVERT(date, G.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
        UNION ALL
        SELECT BranchID, JobID, ItemID, InvQty FROM dbo.MZ_ftProductionLine(@Date1, @Date2, @iData) WHERE TransID = 'II') X
    WHERE ISNULL(JobID, '') <> '' AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    GROUP BY BranchID, JobID, ItemID
END
GO
-- Spreads each cost centre's cost (work in progress at the start, plus the period's, less the end's on materials) over its
-- products by the weights in #Output (Weight), keeps it as @Method, and gives the period's receipts and finished goods
-- received from the centre that unit cost.
CREATE PROCEDURE MZ_spCostSpread @SessionID nvarchar(50), @PeriodID nvarchar(7), @iData tinyint, @Method nvarchar(1), @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @Date1 datetime, @Date2 datetime
    SELECT @Date1 = Date1, @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID
    DELETE FROM MZ_tblCostJob WHERE PeriodID = @PeriodID AND iData = @iData AND Method = @Method
        AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    DELETE FROM MZ_tblCost WHERE PeriodID = @PeriodID AND iData = @iData AND Method = @Method
        AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    INSERT INTO MZ_tblCostJob (PeriodID, BranchID, iData, Method, JobID, WIPBegin, Amount621, Amount622, Amount627, WIPEnd)
    SELECT @PeriodID, BranchID, @iData, @Method, JobID, WIPBegin, Amount621, Amount622, Amount627, WIPEnd FROM #JobCost
    INSERT INTO MZ_tblCost (PeriodID, BranchID, iData, Method, JobID, ItemID, InvQty, Amount621, Amount622, Amount627, CreatorID)
    SELECT @PeriodID, O.BranchID, @iData, @Method, O.JobID, O.ItemID, O.InvQty,
        ROUND((J.WIPBegin + J.Amount621 - J.WIPEnd) * O.Weight / W.Weight, 4), ROUND(J.Amount622 * O.Weight / W.Weight, 4),
        ROUND(J.Amount627 * O.Weight / W.Weight, 4), @CreatorID
    FROM #Output O INNER JOIN #JobCost J ON J.BranchID = O.BranchID AND J.JobID = O.JobID
        INNER JOIN (SELECT BranchID, JobID, SUM(Weight) AS Weight FROM #Output GROUP BY BranchID, JobID) W ON W.BranchID = O.BranchID AND W.JobID = O.JobID
    WHERE W.Weight <> 0
    UPDATE MZ_tblCost SET Amount = Amount621 + Amount622 + Amount627,
        UnitCost = CASE WHEN InvQty = 0 THEN 0 ELSE ROUND((Amount621 + Amount622 + Amount627) / InvQty, 4) END
    WHERE PeriodID = @PeriodID AND iData = @iData AND Method = @Method
    UPDATE IV_tblIEInventoryDetail SET InvCost = (SELECT C.UnitCost FROM MZ_tblCost C INNER JOIN IV_tblIEInventory G ON G.BranchID = C.BranchID
            WHERE G.MRowID = IV_tblIEInventoryDetail.MRowID AND C.PeriodID = @PeriodID AND C.iData = @iData AND C.Method = @Method
                AND C.JobID = IV_tblIEInventoryDetail.JobID AND C.ItemID = IV_tblIEInventoryDetail.ItemID)
    WHERE MRowID IN (SELECT MRowID FROM IV_tblIEInventory WHERE TransID = 'II' AND iData = @iData
            AND CONVERT(date, DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
            AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID'))
        AND EXISTS (SELECT 1 FROM MZ_tblCost C INNER JOIN IV_tblIEInventory G ON G.BranchID = C.BranchID
            WHERE G.MRowID = IV_tblIEInventoryDetail.MRowID AND C.PeriodID = @PeriodID AND C.iData = @iData AND C.Method = @Method
                AND C.JobID = IV_tblIEInventoryDetail.JobID AND C.ItemID = IV_tblIEInventoryDetail.ItemID)
    UPDATE IV_tblIEInventoryDetail SET CostAmt = ROUND(InvQty * InvCost, 4)
    WHERE MRowID IN (SELECT MRowID FROM IV_tblIEInventory WHERE TransID = 'II' AND iData = @iData
            AND CONVERT(date, DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
            AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID'))
        AND ISNULL(JobID, '') <> ''
    SELECT L.RowID, C.UnitCost INTO #PF FROM MZ_tblCost C INNER JOIN dbo.MZ_ftProductionLine(@Date1, @Date2, @iData) L ON L.BranchID = C.BranchID
        AND L.JobID = C.JobID AND L.ItemID = C.ItemID
    WHERE L.TransID = 'II' AND C.PeriodID = @PeriodID AND C.iData = @iData AND C.Method = @Method
    UPDATE PM_tblProductionFinishedF SET InvCost = (SELECT UnitCost FROM #PF WHERE #PF.RowID = PM_tblProductionFinishedF.RowID),
        CostAmt = ROUND(InvQty * (SELECT UnitCost FROM #PF WHERE #PF.RowID = PM_tblProductionFinishedF.RowID), 4)
    WHERE RowID IN (SELECT RowID FROM #PF)
END
GO
-- Mixed method (MZC): each product weighs its output by its standard factor (MXS, 1 when none) and its planned cost (MXR,
-- 1 when none).
CREATE PROCEDURE MZ_spMixedMethod_Calc @SessionID nvarchar(50), @PeriodID nvarchar(7), @iData tinyint = 1, @CreatorID nvarchar(50)
AS
BEGIN
    CREATE TABLE #JobCost (BranchID nvarchar(50), JobID nvarchar(50), WIPBegin decimal(28, 4), Amount621 decimal(28, 4), Amount622 decimal(28, 4),
        Amount627 decimal(28, 4), WIPEnd decimal(28, 4))
    CREATE TABLE #Output (BranchID nvarchar(50), JobID nvarchar(50), ItemID nvarchar(50), InvQty decimal(28, 4), Weight decimal(28, 6))
    EXEC MZ_spCostBase @SessionID, @PeriodID, @iData
    UPDATE #Output SET Weight = InvQty
        * ISNULL((SELECT F.Factor FROM MZ_tblStdFactor F WHERE F.PeriodID = @PeriodID AND F.BranchID = #Output.BranchID AND F.ItemID = #Output.ItemID
            AND F.JobID = #Output.JobID), 1)
        * ISNULL((SELECT NULLIF(R.Amount, 0) FROM MZ_tblRatioZ R WHERE R.PeriodID = @PeriodID AND R.BranchID = #Output.BranchID AND R.ItemID = #Output.ItemID
            AND R.JobID = #Output.JobID), 1)
    EXEC MZ_spCostSpread @SessionID, @PeriodID, @iData, 'C', @CreatorID
    DROP TABLE #JobCost
    DROP TABLE #Output
END
GO
-- Norm method (MZR): each product weighs its output by its unit norm (MXN, the three elements; its output alone when none).
CREATE PROCEDURE MZ_spNormMethod_Calc @SessionID nvarchar(50), @PeriodID nvarchar(7), @iData tinyint = 1, @CreatorID nvarchar(50)
AS
BEGIN
    CREATE TABLE #JobCost (BranchID nvarchar(50), JobID nvarchar(50), WIPBegin decimal(28, 4), Amount621 decimal(28, 4), Amount622 decimal(28, 4),
        Amount627 decimal(28, 4), WIPEnd decimal(28, 4))
    CREATE TABLE #Output (BranchID nvarchar(50), JobID nvarchar(50), ItemID nvarchar(50), InvQty decimal(28, 4), Weight decimal(28, 6))
    EXEC MZ_spCostBase @SessionID, @PeriodID, @iData
    UPDATE #Output SET Weight = InvQty
        * ISNULL((SELECT NULLIF(N.Amount621 + N.Amount622 + N.Amount627, 0) FROM MZ_tblUnitNorm N WHERE N.PeriodID = @PeriodID
            AND N.BranchID = #Output.BranchID AND N.ItemID = #Output.ItemID), 1)
    EXEC MZ_spCostSpread @SessionID, @PeriodID, @iData, 'N', @CreatorID
    DROP TABLE #JobCost
    DROP TABLE #Output
END
GO
-- The unit cost of each material at the end of @PeriodID: its stock receipts and purchases up to then, cost over quantity.
CREATE PROCEDURE MZ_spMaterialCost @PeriodID nvarchar(7), @iData tinyint
AS
BEGIN
    DECLARE @Date2 datetime
    SELECT @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID
    INSERT INTO #MaterialCost (ItemID, InvCost) SELECT ItemID, InvCost FROM dbo.MZ_ftMaterialCost(@Date2, @iData)
END
GO
-- Standard cost (MZN): each product of the period's output (and each product with a bill of materials) costed from its bill:
-- the materials per unit (norm quantity over the bill's Factor1) at their unit cost, plus the bill's stage costs as overheads.
CREATE PROCEDURE MZ_spBomCost_Calc @SessionID nvarchar(50), @PeriodID nvarchar(7), @iData tinyint = 1, @CreatorID nvarchar(50)
AS
BEGIN
    CREATE TABLE #JobCost (BranchID nvarchar(50), JobID nvarchar(50), WIPBegin decimal(28, 4), Amount621 decimal(28, 4), Amount622 decimal(28, 4),
        Amount627 decimal(28, 4), WIPEnd decimal(28, 4))
    CREATE TABLE #Output (BranchID nvarchar(50), JobID nvarchar(50), ItemID nvarchar(50), InvQty decimal(28, 4), Weight decimal(28, 6))
    CREATE TABLE #MaterialCost (ItemID nvarchar(50), InvCost decimal(28, 4))
    EXEC MZ_spCostBase @SessionID, @PeriodID, @iData
    EXEC MZ_spMaterialCost @PeriodID, @iData
    DELETE FROM MZ_tblCost WHERE PeriodID = @PeriodID AND iData = @iData AND Method = 'B'
        AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    INSERT INTO MZ_tblCost (PeriodID, BranchID, iData, Method, JobID, ItemID, InvQty, Amount621, Amount627, CreatorID)
    SELECT @PeriodID, B.CodeID, @iData, 'B', '', N.FItemID,
        ISNULL((SELECT SUM(O.InvQty) FROM #Output O WHERE O.BranchID = B.CodeID AND O.ItemID = N.FItemID), 0),
        ISNULL((SELECT SUM(M.InvQty * ISNULL(C.InvCost, 0)) FROM PM_tblProductionNormMaterial M LEFT JOIN #MaterialCost C ON C.ItemID = M.MItemID
            WHERE M.MRowID = N.MRowID), 0) / ISNULL(NULLIF(N.Factor1, 0), 1),
        ISNULL((SELECT SUM(S.Amount) FROM PM_tblProductionNormCost S WHERE S.MRowID = N.MRowID), 0) / ISNULL(NULLIF(N.Factor1, 0), 1), @CreatorID
    FROM PM_tblProductionNorm N CROSS JOIN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID') B
    WHERE N.IsLocked = 0
    UPDATE MZ_tblCost SET UnitCost = Amount621 + Amount627, Amount = ROUND(InvQty * (Amount621 + Amount627), 4)
    WHERE PeriodID = @PeriodID AND iData = @iData AND Method = 'B'
    DROP TABLE #JobCost
    DROP TABLE #Output
    DROP TABLE #MaterialCost
END
GO
-- Checks before the run (MZ1): the rows it returns are what is missing; none when the period is ready. A cost centre with
-- cost and no output, output from a cost centre without cost, a product without a unit norm or a standard factor.
CREATE PROCEDURE MZ_spChecking_Calc @SessionID nvarchar(50), @PeriodID nvarchar(7), @iData tinyint = 1, @CreatorID nvarchar(50)
AS
BEGIN
    CREATE TABLE #JobCost (BranchID nvarchar(50), JobID nvarchar(50), WIPBegin decimal(28, 4), Amount621 decimal(28, 4), Amount622 decimal(28, 4),
        Amount627 decimal(28, 4), WIPEnd decimal(28, 4))
    CREATE TABLE #Output (BranchID nvarchar(50), JobID nvarchar(50), ItemID nvarchar(50), InvQty decimal(28, 4), Weight decimal(28, 6))
    EXEC MZ_spCostBase @SessionID, @PeriodID, @iData
    SELECT J.BranchID, J.JobID, CONVERT(nvarchar(50), '') AS ItemID, N'Tập hợp chi phí nhưng không có sản phẩm nhập kho.' AS Remarks FROM #JobCost J
    WHERE (J.WIPBegin + J.Amount621 + J.Amount622 + J.Amount627 - J.WIPEnd) <> 0
        AND NOT EXISTS (SELECT 1 FROM #Output O WHERE O.BranchID = J.BranchID AND O.JobID = J.JobID)
    UNION ALL
    SELECT O.BranchID, O.JobID, O.ItemID, N'Có sản phẩm nhập kho nhưng không có chi phí.' FROM #Output O
    WHERE NOT EXISTS (SELECT 1 FROM #JobCost J WHERE J.BranchID = O.BranchID AND J.JobID = O.JobID)
    UNION ALL
    SELECT O.BranchID, O.JobID, O.ItemID, N'Chưa có định mức chi phí đơn vị.' FROM #Output O
    WHERE NOT EXISTS (SELECT 1 FROM MZ_tblUnitNorm N WHERE N.PeriodID = @PeriodID AND N.BranchID = O.BranchID AND N.ItemID = O.ItemID)
    UNION ALL
    SELECT O.BranchID, O.JobID, O.ItemID, N'Chưa có hệ số quy đổi sản phẩm chuẩn.' FROM #Output O
    WHERE NOT EXISTS (SELECT 1 FROM MZ_tblStdFactor F WHERE F.PeriodID = @PeriodID AND F.BranchID = O.BranchID AND F.ItemID = O.ItemID AND F.JobID = O.JobID)
    DROP TABLE #JobCost
    DROP TABLE #Output
END
GO
-- Transfer of production cost (MZT): one journal entry a branch (MZT, dated the period's last day) that moves each cost
-- centre's labour and overheads (622, 627) and its materials issued (621) to work in progress (154); a rerun replaces it.
CREATE PROCEDURE MZ_spCostTransfer62_Calc @SessionID nvarchar(50), @PeriodID nvarchar(7), @iData tinyint = 1, @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @Date2 datetime
    SELECT @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID
    CREATE TABLE #JobCost (BranchID nvarchar(50), JobID nvarchar(50), WIPBegin decimal(28, 4), Amount621 decimal(28, 4), Amount622 decimal(28, 4),
        Amount627 decimal(28, 4), WIPEnd decimal(28, 4))
    CREATE TABLE #Output (BranchID nvarchar(50), JobID nvarchar(50), ItemID nvarchar(50), InvQty decimal(28, 4), Weight decimal(28, 6))
    EXEC MZ_spCostBase @SessionID, @PeriodID, @iData
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT MRowID FROM GJ_tblJournalEntry WHERE TransID = 'MZT' AND PeriodID = @PeriodID
        AND iData = @iData AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID'))
    DELETE FROM GJ_tblJournalEntry WHERE TransID = 'MZT' AND PeriodID = @PeriodID AND iData = @iData
        AND BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
    INSERT INTO GJ_tblJournalEntry (MRowID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, MemoVN, iData, CreatorID)
    SELECT DISTINCT 'MZT' + @PeriodID + BranchID, 'MZT' + @PeriodID, @Date2, 'MZT', @PeriodID, BranchID, N'Kết chuyển chi phí sản xuất', @iData, @CreatorID
    FROM #JobCost WHERE Amount621 + Amount622 + Amount627 <> 0
    INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, Debit, Credit, JobID, iRow)
    SELECT NEWID(), 'MZT' + @PeriodID + J.BranchID, '154', K.AccountID,
        CASE K.AccountID WHEN '621' THEN J.Amount621 WHEN '622' THEN J.Amount622 ELSE J.Amount627 END, 0, J.JobID, K.iRow
    FROM #JobCost J CROSS JOIN (SELECT '621' AS AccountID, 1 AS iRow UNION ALL SELECT '622', 2 UNION ALL SELECT '627', 3) K
    WHERE CASE K.AccountID WHEN '621' THEN J.Amount621 WHEN '622' THEN J.Amount622 ELSE J.Amount627 END <> 0
    INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, Debit, Credit, JobID, iRow)
    SELECT NEWID(), D.MRowID, D.OffsetID, '154', 0, D.Debit, D.JobID, D.iRow + 3 FROM GJ_tblJournalEntryDetail D
    WHERE D.MRowID IN (SELECT MRowID FROM GJ_tblJournalEntry WHERE TransID = 'MZT' AND PeriodID = @PeriodID AND iData = @iData) AND D.AccountID = '154'
    DROP TABLE #JobCost
    DROP TABLE #Output
END
GO
-- The costing reports (MZ_rptCost: the procedure is the screen's class name) for the branches and item groups picked under
-- @SessionID, the products matching @ItemID, of @PeriodID; each into [z<OutputName>_MZ_tmp<name>] through MZ_spCostReport.
CREATE PROCEDURE MZ_spCostReport @Name nvarchar(100), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_MZ_tmp' + @Name
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('SELECT R.*, I.ItemName, I.InvUMID, J.JobName INTO [' + @T + '] FROM #Report R LEFT JOIN CF_tblItemList I ON I.ItemID = R.ItemID '
        + 'LEFT JOIN CF_tblJobList J ON J.JobID = R.JobID ORDER BY R.BranchID, R.JobID, R.ItemID')
END
GO
-- Cost summary by the mixed method (MY01): each product's output, cost by element, total and unit cost.
CREATE PROCEDURE MZ_rptMixedMethodTrial @SessionID nvarchar(50), @PeriodID nvarchar(7), @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @IsGrp bit
    SET @IsGrp = dbo.CF_fIsItemGrpPicked(@SessionID)
    SELECT C.BranchID, C.JobID, C.ItemID, C.InvQty, C.Amount621, C.Amount622, C.Amount627, C.Amount, C.UnitCost INTO #Report FROM MZ_tblCost C
    INNER JOIN CF_tblItemList I ON I.ItemID = C.ItemID
    WHERE C.PeriodID = @PeriodID AND C.iData = @iData AND C.Method = 'C' AND C.ItemID LIKE ISNULL(@ItemID, '%')
        AND C.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (@IsGrp = 0 OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    EXEC MZ_spCostReport 'MixedMethodTrial', @OutputName
    DROP TABLE #Report
END
GO
-- Cost card by the mixed method (MY02): each cost centre's work in progress, cost by element and what each product took.
CREATE PROCEDURE MZ_rptMixedMethodCard @SessionID nvarchar(50), @PeriodID nvarchar(7), @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @IsGrp bit
    SET @IsGrp = dbo.CF_fIsItemGrpPicked(@SessionID)
    SELECT C.BranchID, C.JobID, J.WIPBegin, J.Amount621 AS JobAmount621, J.Amount622 AS JobAmount622, J.Amount627 AS JobAmount627, J.WIPEnd,
        C.ItemID, C.InvQty, C.Amount621, C.Amount622, C.Amount627, C.Amount, C.UnitCost INTO #Report
    FROM MZ_tblCost C INNER JOIN MZ_tblCostJob J ON J.PeriodID = C.PeriodID AND J.BranchID = C.BranchID AND J.iData = C.iData AND J.Method = C.Method
        AND J.JobID = C.JobID INNER JOIN CF_tblItemList I ON I.ItemID = C.ItemID
    WHERE C.PeriodID = @PeriodID AND C.iData = @iData AND C.Method = 'C' AND C.ItemID LIKE ISNULL(@ItemID, '%')
        AND C.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (@IsGrp = 0 OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    EXEC MZ_spCostReport 'MixedMethodCard', @OutputName
    DROP TABLE #Report
END
GO
-- Actual against norm (MY03): each product's unit cost by the mixed method beside its unit norm (MXN) and the difference.
CREATE PROCEDURE MZ_rptMixedMethodCompared @SessionID nvarchar(50), @PeriodID nvarchar(7), @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @IsGrp bit
    SET @IsGrp = dbo.CF_fIsItemGrpPicked(@SessionID)
    SELECT C.BranchID, C.JobID, C.ItemID, C.InvQty, C.UnitCost, ISNULL(N.Amount621 + N.Amount622 + N.Amount627, 0) AS NormCost,
        C.UnitCost - ISNULL(N.Amount621 + N.Amount622 + N.Amount627, 0) AS DiffCost, C.Amount,
        C.InvQty * ISNULL(N.Amount621 + N.Amount622 + N.Amount627, 0) AS NormAmount INTO #Report
    FROM MZ_tblCost C INNER JOIN CF_tblItemList I ON I.ItemID = C.ItemID
        LEFT JOIN MZ_tblUnitNorm N ON N.PeriodID = C.PeriodID AND N.BranchID = C.BranchID AND N.ItemID = C.ItemID
    WHERE C.PeriodID = @PeriodID AND C.iData = @iData AND C.Method = 'C' AND C.ItemID LIKE ISNULL(@ItemID, '%')
        AND C.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (@IsGrp = 0 OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    EXEC MZ_spCostReport 'MixedMethodCompared', @OutputName
    DROP TABLE #Report
END
GO
-- Cost analysis (MY09): each product's cost by element and each element's share of it, in percent.
CREATE PROCEDURE MZ_rptMixedMethodAnalysis @SessionID nvarchar(50), @PeriodID nvarchar(7), @ItemID nvarchar(50) = '%', @iData tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @IsGrp bit
    SET @IsGrp = dbo.CF_fIsItemGrpPicked(@SessionID)
    SELECT C.BranchID, C.JobID, C.ItemID, C.InvQty, C.Amount621, C.Amount622, C.Amount627, C.Amount,
        CASE WHEN C.Amount = 0 THEN CONVERT(decimal(28, 4), 0) ELSE ROUND(100 * C.Amount621 / C.Amount, 2) END AS Per621,
        CASE WHEN C.Amount = 0 THEN CONVERT(decimal(28, 4), 0) ELSE ROUND(100 * C.Amount622 / C.Amount, 2) END AS Per622,
        CASE WHEN C.Amount = 0 THEN CONVERT(decimal(28, 4), 0) ELSE ROUND(100 * C.Amount627 / C.Amount, 2) END AS Per627 INTO #Report
    FROM MZ_tblCost C INNER JOIN CF_tblItemList I ON I.ItemID = C.ItemID
    WHERE C.PeriodID = @PeriodID AND C.iData = @iData AND C.Method = 'C' AND C.ItemID LIKE ISNULL(@ItemID, '%')
        AND C.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (@IsGrp = 0 OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    EXEC MZ_spCostReport 'MixedMethodAnalysis', @OutputName
    DROP TABLE #Report
END
GO
-- Finished products (MY05) and materials used (MY04): the period's stock and production receipts (II) and issues (IE) of a
-- cost centre.
CREATE PROCEDURE MZ_spCostMove @SessionID nvarchar(50), @PeriodID nvarchar(7), @ItemID nvarchar(50), @iData tinyint, @TransID nvarchar(50)
AS
BEGIN
    DECLARE @IsGrp bit
    SET @IsGrp = dbo.CF_fIsItemGrpPicked(@SessionID)
    DECLARE @Date1 datetime, @Date2 datetime
    SELECT @Date1 = Date1, @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID
    INSERT INTO #Report (BranchID, JobID, DocumentID, DocumentDate, ItemID, StoreID, InvQty, InvCost, CostAmt)
    SELECT G.BranchID, D.JobID, G.DocumentID, G.DocumentDate, D.ItemID, D.StoreID, D.InvQty, D.InvCost, D.CostAmt
    FROM IV_tblIEInventory G INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = G.MRowID INNER JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.TransID = @TransID AND G.iData = @iData AND ISNULL(D.JobID, '') <> '' AND D.ItemID LIKE ISNULL(@ItemID, '%')
        AND CONVERT(date, G.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)
        AND G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (@IsGrp = 0 OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    UNION ALL
    SELECT L.BranchID, L.JobID, L.DocumentID, L.DocumentDate, L.ItemID, L.StoreID, L.InvQty, L.InvCost, L.CostAmt
    FROM dbo.MZ_ftProductionLine(@Date1, @Date2, @iData) L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID
    WHERE L.TransID = @TransID AND ISNULL(L.JobID, '') <> '' AND L.ItemID LIKE ISNULL(@ItemID, '%')
        AND L.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (@IsGrp = 0 OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
END
GO
CREATE PROCEDURE MZ_rptFinished @SessionID nvarchar(50), @PeriodID nvarchar(7), @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    CREATE TABLE #Report (BranchID nvarchar(50), JobID nvarchar(50), DocumentID nvarchar(50), DocumentDate datetime, ItemID nvarchar(50),
        StoreID nvarchar(50), InvQty decimal(28, 4), InvCost decimal(28, 4), CostAmt decimal(28, 4))
    EXEC MZ_spCostMove @SessionID, @PeriodID, @ItemID, @iData, 'II'
    EXEC MZ_spCostReport 'Finished', @OutputName
    DROP TABLE #Report
END
GO
CREATE PROCEDURE MZ_rptMaterialUsed @SessionID nvarchar(50), @PeriodID nvarchar(7), @ItemID nvarchar(50) = '%', @iData tinyint = 1, @OutputName nvarchar(100)
AS
BEGIN
    CREATE TABLE #Report (BranchID nvarchar(50), JobID nvarchar(50), DocumentID nvarchar(50), DocumentDate datetime, ItemID nvarchar(50),
        StoreID nvarchar(50), InvQty decimal(28, 4), InvCost decimal(28, 4), CostAmt decimal(28, 4))
    EXEC MZ_spCostMove @SessionID, @PeriodID, @ItemID, @iData, 'IE'
    EXEC MZ_spCostReport 'MaterialUsed', @OutputName
    DROP TABLE #Report
END
GO
-- Standard cost (MY08) of the products matching @ItemID in the item groups picked under @SessionID: with @IsBOM each bill's
-- material lines at their unit cost at the end of @PeriodID, else each product's standard unit cost as the last run (MZN)
-- left it; into [z<OutputName>_MZ_tmpBomCost].
CREATE PROCEDURE MZ_rptBomCost @SessionID nvarchar(50), @PeriodID nvarchar(7), @ItemID nvarchar(50) = '%', @iData tinyint = 1, @iOption int = 0,
    @IsBOM bit = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @IsGrp bit
    SET @T = 'z' + @OutputName + '_MZ_tmpBomCost'
    SET @IsGrp = dbo.CF_fIsItemGrpPicked(@SessionID)
    CREATE TABLE #MaterialCost (ItemID nvarchar(50), InvCost decimal(28, 4))
    EXEC MZ_spMaterialCost @PeriodID, @iData
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    IF @IsBOM = 1
        SELECT N.FItemID AS ItemID, F.ItemName, F.InvUMID, N.Factor1, M.MItemID, I.ItemName AS MItemName, I.InvUMID AS MInvUMID, M.InvQty,
            ISNULL(C.InvCost, 0) AS InvCost, ROUND(M.InvQty * ISNULL(C.InvCost, 0), 4) AS Amount INTO #Bom
        FROM PM_tblProductionNorm N INNER JOIN PM_tblProductionNormMaterial M ON M.MRowID = N.MRowID INNER JOIN CF_tblItemList F ON F.ItemID = N.FItemID
            LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID LEFT JOIN #MaterialCost C ON C.ItemID = M.MItemID
        WHERE N.IsLocked = 0 AND N.FItemID LIKE ISNULL(@ItemID, '%')
            AND (@IsGrp = 0 OR F.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    ELSE
        SELECT C.BranchID, C.ItemID, I.ItemName, I.InvUMID, C.InvQty, C.Amount621, C.Amount627, C.UnitCost, C.Amount INTO #Cost
        FROM MZ_tblCost C INNER JOIN CF_tblItemList I ON I.ItemID = C.ItemID
        WHERE C.PeriodID = @PeriodID AND C.iData = @iData AND C.Method = 'B' AND C.ItemID LIKE ISNULL(@ItemID, '%')
            AND C.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
            AND (@IsGrp = 0 OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    IF @IsBOM = 1 EXEC ('SELECT * INTO [' + @T + '] FROM #Bom ORDER BY ItemID')
    ELSE EXEC ('SELECT * INTO [' + @T + '] FROM #Cost ORDER BY ItemID')
    DROP TABLE #MaterialCost
END
GO
-- How a parent cost centre's cost is shared among its children (MZ_frmJobMap): the parents, a parent's children with
-- their ratios, and the map replaced a row at a time after its Del.
CREATE TABLE MZ_tblJobMap (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    JobIDP nvarchar(50) NOT NULL,
    JobIDC nvarchar(50) NOT NULL,
    Ratio decimal(28, 6) NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE MZ_spJobMap_Load @JobIDP nvarchar(50)
AS
    SELECT M.RowID, M.JobIDC, J.JobName, M.Ratio FROM MZ_tblJobMap M LEFT JOIN CF_tblJobList J ON J.JobID = M.JobIDC WHERE M.JobIDP = @JobIDP ORDER BY M.JobIDC
GO
CREATE PROCEDURE MZ_spJobMap_GetP
AS
    SELECT JobID, JobName FROM CF_tblJobList WHERE IsLocked = 0 AND JobID NOT IN (SELECT JobIDC FROM MZ_tblJobMap) ORDER BY JobID
GO
CREATE PROCEDURE MZ_spJobMap_GetC @JobIDP nvarchar(50)
AS
    SELECT M.RowID, M.JobIDC AS JobID, J.JobName, M.Ratio FROM MZ_tblJobMap M LEFT JOIN CF_tblJobList J ON J.JobID = M.JobIDC WHERE M.JobIDP = @JobIDP ORDER BY M.JobIDC
GO
CREATE PROCEDURE MZ_spJobMap_Save @JobIDP nvarchar(50), @JobIDC nvarchar(50), @Ratio decimal(28, 6)
AS
    IF ISNULL(@JobIDC, '') <> '' INSERT INTO MZ_tblJobMap (RowID, JobIDP, JobIDC, Ratio) VALUES (NEWID(), @JobIDP, @JobIDC, ISNULL(@Ratio, 0))
GO
CREATE PROCEDURE MZ_spJobMap_Del @JobIDP nvarchar(50)
AS
    DELETE FROM MZ_tblJobMap WHERE JobIDP = @JobIDP
GO
