-- CZ: the order prints (007 CZ screens, 011 UT_clsAutoMail's mailed orders): each fills scratch tables
-- [z<OutputName>_CZ_tmp...] from the saved orders, which the report layouts then read.

-- The sales orders listed under @SessionID (AP_DocumentList, CFID MRowID), one row per line with the order's header and
-- its customer. The mailed print (011 UT_clsAutoMail) also passes @ItemSize1, @ItemSize2 (its menu run's years) and
-- @iOption; they do not narrow the lines.
CREATE PROCEDURE CZ_rptSellingOrder @SessionID nvarchar(50), @OutputName nvarchar(100), @ItemSize1 int = 0, @ItemSize2 int = 0, @iOption int = 0
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpSellingOrder'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.CusObjectID, O.ObjectName, O.Address, '
        + 'O.TAXCode, O.Tel, O.Email, G.SalesmanID, G.PaymentID, G.OrglID, G.OrglRate, G.DevName, G.DevAddress, G.DevReceiver, G.DevPONumber, '
        + 'D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.InvQty, D.InvUnit, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.DiscPercent, '
        + 'D.OrglAmtDisc, D.BaseAmtDisc, D.VATID, D.OrglAmtVAT, D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.Date1, D.Date2, D.Remarks '
        + 'INTO [' + @T + '] FROM SI_tblSellingOrder G INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = G.MRowID '
        + 'LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.CusObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID '
        + 'WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY G.DocumentID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- The purchase orders listed under @SessionID, one row per line with the order's header and its vendor, and their texts
-- (AP_tblDocumentText) in [..._CZ_tmpPurchasingOrderText].
CREATE PROCEDURE CZ_rptPurchasingOrder @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpPurchasingOrder'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('DROP TABLE IF EXISTS [' + @T + 'Text]')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.VenObjectID, O.ObjectName, O.Address, '
        + 'O.TAXCode, O.Tel, O.Email, G.BuymanID, G.PaymentID, G.OrglID, G.OrglRate, G.DevName, G.DevAddress, G.DevReceiver, G.DevSONumber, '
        + 'D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.InvQty, D.InvCost, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.DiscPercent, '
        + 'D.OrglAmtDisc, D.BaseAmtDisc, D.VATID, D.OrglAmtVAT, D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.Date1, D.Date2, D.Remarks '
        + 'INTO [' + @T + '] FROM PI_tblPurchasingOrder G INNER JOIN PI_tblPurchasingOrderDetail D ON D.MRowID = G.MRowID '
        + 'LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.VenObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID '
        + 'WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY G.DocumentID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, X.DocText INTO [' + @T + 'Text] FROM PI_tblPurchasingOrder G '
        + 'INNER JOIN AP_tblDocumentText X ON X.MRowID = G.MRowID '
        + 'WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- A production or processing order @MRowID: its header and customer, its products (..._CZ_tmpProductionOrder1, line by
-- line when @IsFDetail, else summed by product, colour and size), its materials (...2, likewise by @IsMDetail) and its
-- text (...Text).
CREATE PROCEDURE CZ_rptProductionOrder @MRowID nvarchar(50), @IsFDetail bit = 0, @IsMDetail bit = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpProductionOrder'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '1]')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '2]')
    EXEC ('DROP TABLE IF EXISTS [' + @T + 'Text]')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.ObjectID, O.ObjectName, O.Address, '
        + 'O.TAXCode, O.Tel, G.FactoryID, G.ExecutorID, G.DevAddress, G.DevReceiver, G.DevShipper, G.DevPayment '
        + 'INTO [' + @T + '] FROM PM_tblProductionOrder G LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID WHERE G.MRowID = @MRowID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    IF @IsFDetail = 1
        SET @SQL = 'SELECT D.MRowID, D.iRow, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, D.InvQty, D.VolQty, D.Date1, D.Date2, D.Remarks '
            + 'INTO [' + @T + '1] FROM PM_tblProductionOrderF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    ELSE
        SET @SQL = 'SELECT D.MRowID, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, SUM(D.InvQty) AS InvQty, SUM(D.VolQty) AS VolQty, '
            + 'MIN(D.Date1) AS Date1, MAX(D.Date2) AS Date2 INTO [' + @T + '1] FROM PM_tblProductionOrderF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID '
            + 'WHERE D.MRowID = @MRowID GROUP BY D.MRowID, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize ORDER BY D.FItemID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    IF @IsMDetail = 1
        SET @SQL = 'SELECT D.MRowID, D.iRow, D.FItemID, D.MItemID, I.ItemName, I.InvUMID, D.MColorID, D.MItemSize, D.InvQty, D.VolQty, D.Date1, D.Date2 '
            + 'INTO [' + @T + '2] FROM PM_tblProductionOrderM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    ELSE
        SET @SQL = 'SELECT D.MRowID, D.MItemID, I.ItemName, I.InvUMID, D.MColorID, D.MItemSize, SUM(D.InvQty) AS InvQty, SUM(D.VolQty) AS VolQty, '
            + 'MIN(D.Date1) AS Date1 INTO [' + @T + '2] FROM PM_tblProductionOrderM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID '
            + 'WHERE D.MRowID = @MRowID GROUP BY D.MRowID, D.MItemID, I.ItemName, I.InvUMID, D.MColorID, D.MItemSize ORDER BY D.MItemID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    SET @SQL = 'SELECT MRowID, DocText INTO [' + @T + 'Text] FROM AP_tblDocumentText WHERE MRowID = @MRowID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
END
GO
-- The asset documents listed under @SessionID (AP_DocumentList, CFID MRowID), one row per line with the document's header
-- and its object: purchases and returns (..._CZ_tmpNewAsset), liquidations (..._CZ_tmpLiquidation) and transfers
-- (..._CZ_tmpAssetTransfer); kept through FA_spReportOut.
CREATE PROCEDURE CZ_rptNewAsset @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, B.BranchName, G.MemoVN, G.ObjectID, O.ObjectName, O.Address, O.TAXCode,
        G.InvSeri, G.InvNo, G.InvDate, G.OrglID, G.OrglRate, D.iRow, D.AssetID, A.AssetName, D.CardNo, D.InvQty, D.InvUnit, D.BaseAmtBefDisc,
        D.BaseAmtDisc, D.ExciseBaseAmt, D.ImpTaxBaseAmt, D.VATID, D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT, D.FAAcctID, D.FALife,
        D.DepartmentID, D.UsedDate, D.Remarks
    INTO #rpt
    FROM FA_tblNewAsset G INNER JOIN FA_tblNewAssetDetail D ON D.MRowID = G.MRowID LEFT JOIN FA_tblAssetList A ON A.AssetID = D.AssetID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID LEFT JOIN AP_tblBranchList B ON B.BranchID = G.BranchID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC FA_spReportOut @OutputName, '_CZ_tmpNewAsset'
END
GO
CREATE PROCEDURE CZ_rptLiquidation @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, B.BranchName, G.MemoVN, G.ObjectID, O.ObjectName, O.Address, O.TAXCode,
        G.InvSeri, G.InvNo, G.InvDate, D.iRow, D.CardID, C.CardNo, C.AssetID, C.AssetName, D.FAAmt, D.DepAmt, D.FAAmt - D.DepAmt AS RemainAmt,
        D.InvQty, D.InvUnit, D.VATID, D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT, D.Remarks
    INTO #rpt
    FROM FA_tblLiquidation G INNER JOIN FA_tblLiquidationDetail D ON D.MRowID = G.MRowID LEFT JOIN FA_tblCardList C ON C.CardID = D.CardID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID LEFT JOIN AP_tblBranchList B ON B.BranchID = G.BranchID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC FA_spReportOut @OutputName, '_CZ_tmpLiquidation'
END
GO
CREATE PROCEDURE CZ_rptAssetTransfer @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, B.BranchName, G.MemoVN, D.iRow, D.CardID, C.CardNo, C.AssetID, C.AssetName,
        D.DepartmentID1, P1.DepartmentName AS DepartmentName1, D.UserID1, D.DepartmentID2, P2.DepartmentName AS DepartmentName2, D.UserID2,
        D.Remarks
    INTO #rpt
    FROM FA_tblAssetTransfer G INNER JOIN FA_tblAssetTransferDetail D ON D.MRowID = G.MRowID LEFT JOIN FA_tblCardList C ON C.CardID = D.CardID
        LEFT JOIN AP_tblDepartmentList P1 ON P1.DepartmentID = D.DepartmentID1 LEFT JOIN AP_tblDepartmentList P2 ON P2.DepartmentID = D.DepartmentID2
        LEFT JOIN AP_tblBranchList B ON B.BranchID = G.BranchID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC FA_spReportOut @OutputName, '_CZ_tmpAssetTransfer'
END
GO
-- A maintenance plan, result or running-hour sheet @MRowID: its header with the machine (..._CZ_tmpMaintenancePlan1,
-- ..._CZ_tmpMaintenanceResult1) and its lines with the items' names (...2); the running hours, one row a machine
-- (..._CZ_tmpRunningHour); kept through FM_spReportOut.
CREATE PROCEDURE CZ_rptMaintenancePlan @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.MRowID, P.AssetID, A.AssetName, A.ModelID, M.ModelName, P.PeriodID, P.PlanDate1, P.PlanDate2, P.BranchID, B.BranchName, P.MemoVN,
        P.IsException
    INTO #rpt
    FROM FM_tblMaintenancePlan P LEFT JOIN FM_tblAssetList A ON A.AssetID = P.AssetID LEFT JOIN FM_tblModelList M ON M.ModelID = A.ModelID
        LEFT JOIN AP_tblBranchList B ON B.BranchID = P.BranchID
    WHERE P.MRowID = @MRowID
    EXEC FM_spReportOut @OutputName, '_CZ_tmpMaintenancePlan1'
    DROP TABLE #rpt
    SELECT D.MRowID, D.iRow, D.DetailID, L.DetailName, D.PlanDate, D.PlanHour, D.ExecutorID, D.DepartmentID, D.Remarks INTO #rpt
    FROM FM_tblMaintenancePlanDetail D LEFT JOIN FM_tblDetailList L ON L.DetailID = D.DetailID WHERE D.MRowID = @MRowID ORDER BY D.PlanDate, D.iRow
    EXEC FM_spReportOut @OutputName, '_CZ_tmpMaintenancePlan2'
END
GO
CREATE PROCEDURE CZ_rptMaintenanceResult @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT R.MRowID, R.AssetID, A.AssetName, A.ModelID, M.ModelName, R.InputDate, R.PeriodID, R.BranchID, B.BranchName, R.MemoVN
    INTO #rpt
    FROM FM_tblMaintenanceResult R LEFT JOIN FM_tblAssetList A ON A.AssetID = R.AssetID LEFT JOIN FM_tblModelList M ON M.ModelID = A.ModelID
        LEFT JOIN AP_tblBranchList B ON B.BranchID = R.BranchID
    WHERE R.MRowID = @MRowID
    EXEC FM_spReportOut @OutputName, '_CZ_tmpMaintenanceResult1'
    DROP TABLE #rpt
    SELECT D.MRowID, D.iRow, D.DetailID, L.DetailName, D.ResultDate, D.ResultHour, D.ExecutorID, D.DepartmentID, D.Remarks INTO #rpt
    FROM FM_tblMaintenanceResultDetail D LEFT JOIN FM_tblDetailList L ON L.DetailID = D.DetailID WHERE D.MRowID = @MRowID
    ORDER BY D.ResultDate, D.iRow
    EXEC FM_spReportOut @OutputName, '_CZ_tmpMaintenanceResult2'
END
GO
CREATE PROCEDURE CZ_rptRunningHour @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT H.MRowID, H.RunDate, H.PeriodID, H.BranchID, B.BranchName, H.MemoVN, D.AssetID, A.AssetName, D.RunHour, D.Remark
    INTO #rpt
    FROM FM_tblRunningHour H INNER JOIN FM_tblRunningHourDetail D ON D.MRowID = H.MRowID LEFT JOIN FM_tblAssetList A ON A.AssetID = D.AssetID
        LEFT JOIN AP_tblBranchList B ON B.BranchID = H.BranchID
    WHERE H.MRowID = @MRowID ORDER BY D.AssetID
    EXEC FM_spReportOut @OutputName, '_CZ_tmpRunningHour'
END
GO
