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
-- CZ: the print screens of documents (007): each fills the scratch table z<OutputName>_CZ_tmp<Document> its screen
-- reads, from the documents listed under @SessionID (AP_DocumentList, CFID MRowID).

-- Purchase requests, quotations, purchases and returns: one row a line, with the document's header.
CREATE PROCEDURE CZ_rptPurchasingRequest @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentID, P.DocumentDate, P.BranchID, B.BranchName, P.BuymanID, E.ObjectName AS BuymanName, P.MemoVN, D.iRow, D.ItemID,
        I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.StoreID, D.InvQty, D.Date1, D.Date2, D.Remarks
    INTO #rpt
    FROM PI_tblPurchasingRequestDetail D INNER JOIN PI_tblPurchasingRequest P ON P.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList E ON E.ObjectID = P.BuymanID
        LEFT JOIN AP_tblBranchList B ON B.BranchID = P.BranchID
    WHERE P.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY P.DocumentID, D.iRow
    EXEC PI_spReportOut @OutputName, '_CZ_tmpPurchasingRequest'
END
GO
CREATE PROCEDURE CZ_rptPurchasingQuotation @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentID, P.DocumentDate, P.ObjectID, O.ObjectName, O.Address, P.OrglID, P.OrglRate, P.MemoVN, D.iRow, D.ItemID, I.ItemName,
        I.InvUMID, D.ColorID, D.ItemSize, D.InvQty, D.InvCost, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.VATID, D.BaseAmtVAT, D.Remarks
    INTO #rpt
    FROM PI_tblPurchasingQuotationDetail D INNER JOIN PI_tblPurchasingQuotation P ON P.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
    WHERE P.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY P.DocumentID, D.iRow
    EXEC PI_spReportOut @OutputName, '_CZ_tmpPurchasingQuotation'
END
GO
CREATE PROCEDURE CZ_rptPurchasingItem @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.DocumentID, P.DocumentDate, P.TransID, P.ObjectID, O.ObjectName, O.Address, P.InvSeri, P.InvNo, P.InvDate, P.OrglID, P.OrglRate,
        P.DevShipper, P.DevReceiver, P.MemoVN, P.DebtAcctID, D.iRow, D.POID, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.StoreID,
        D.InvAcctID, D.InvQty, D.InvCost, D.OrglAmtBefDisc, D.OrglAmtDisc, D.OrglAmtBefVAT, D.VATID, D.OrglAmtVAT, D.OrglAmtAftVAT,
        D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT, D.Remarks
    INTO #rpt
    FROM PI_tblPurchasingItemDetail D INNER JOIN PI_tblPurchasingItem P ON P.MRowID = D.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
    WHERE P.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY P.DocumentID, D.iRow
    EXEC PI_spReportOut @OutputName, '_CZ_tmpPurchasingItem'
END
GO
-- CZ: what the document prints and the shared checks of 021 ALL read.

-- What the accounts of a document's lines (AP_RequireSubAcct: AP_tblSessionList, CFID MRowID) are and call for: cash, debt
-- and stock accounts; the account list names no required job, cost or analysis code, so none is asked for.
CREATE PROCEDURE CZ_spRequireSubAcct @SessionID nvarchar(50)
AS
    SELECT MAX(CONVERT(int, A.IsCash)) AS IsCash, MAX(CONVERT(int, A.IsDebt)) AS IsDebt, 0 AS IsOpen, MAX(CONVERT(int, A.IsInv)) AS IsInv,
        0 AS IsJob, 0 AS IsCost, 0 AS IsACode1, 0 AS IsACode2, 0 AS IsACode3, 0 AS IsACode4, 0 AS IsACode5
    FROM AP_tblSessionList S INNER JOIN CF_tblAccountList A ON A.AccountID = S.CodeID
    WHERE S.SessionID = @SessionID AND S.CFID = 'MRowID'
GO
-- The stock documents picked for printing (AP_tblSessionList 'MRowID' of @SessionID), header and lines, for the voucher
-- layouts of 014's screens.
CREATE PROCEDURE CZ_spReportOut @OutputName nvarchar(100), @TempName nvarchar(100), @Source nvarchar(50) = '#rpt'
AS
BEGIN
    DECLARE @Name nvarchar(300)
    SET @Name = 'z' + @OutputName + @TempName
    IF OBJECT_ID(@Name) IS NOT NULL EXEC ('DROP TABLE [' + @Name + ']')
    EXEC ('SELECT * INTO [' + @Name + '] FROM ' + @Source)
END
GO
CREATE PROCEDURE CZ_rptIEInventory @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, B.BranchName, G.ObjectID, O.ObjectName, G.MemoVN, G.DevName,
        G.DevAddress, G.DevShipper, G.DevReceiver, G.DevTruck, G.DevDriver, D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.StoreID, S.StoreName,
        D.LocationID, D.InvQty, D.InvCost, D.CostAmt, D.InvAcctID, D.OffAcctID, D.Remarks
    INTO #rpt
    FROM IV_tblIEInventory G INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN CF_tblStoreList S ON S.StoreID = D.StoreID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
        LEFT JOIN AP_tblBranchList B ON B.BranchID = G.BranchID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpIEInventory'
END
GO
CREATE PROCEDURE CZ_rptTransferItem @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.ITBranchID, G.ObjectID, G.MemoVN, G.DevShipper, G.DevReceiver, G.DevTruck,
        G.DevDriver, D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.StoreID1, S1.StoreName AS StoreName1, D.StoreID2, S2.StoreName AS StoreName2,
        D.LocationID1, D.LocationID2, D.InvQty, D.InvCost, D.CostAmt, D.Remarks
    INTO #rpt
    FROM IV_tblTransferItem G INNER JOIN IV_tblTransferItemDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN CF_tblStoreList S1 ON S1.StoreID = D.StoreID1 LEFT JOIN CF_tblStoreList S2 ON S2.StoreID = D.StoreID2
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    -- Materials issued to production orders (ME, OE) leave their store; returned ones (MI, OI) come back into it.
    INSERT INTO #rpt SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, NULL, G.ObjectID, G.MemoVN, NULL, NULL, NULL, NULL,
        D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.StoreID, S.StoreName, NULL, NULL, NULL, NULL, D.InvQty, 0, 0, D.Remarks
    FROM PM_tblProductionMExport G INNER JOIN PM_tblProductionMExportDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN CF_tblStoreList S ON S.StoreID = D.StoreID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    INSERT INTO #rpt SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, NULL, G.ObjectID, G.MemoVN, NULL, NULL, NULL, NULL,
        D.iRow, D.ItemID, I.ItemName, I.InvUMID, NULL, NULL, D.StoreID, S.StoreName, NULL, NULL, D.InvQty, 0, 0, D.Remarks
    FROM PM_tblProductionMImport G INNER JOIN PM_tblProductionMImportDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN CF_tblStoreList S ON S.StoreID = D.StoreID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpTransferItem'
END
GO
CREATE PROCEDURE CZ_rptCombine @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.BranchID, G.ObjectID, G.MemoVN, D.IsImport, D.OffsetID, D.iRow, D.ItemID, I.ItemName, I.InvUMID,
        D.StoreID, D.InvQty, D.InvCost, D.CostAmt, D.InvAcctID, D.Remarks
    INTO #rpt
    FROM IV_tblCombine G INNER JOIN IV_tblCombineDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.IsImport, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpCombine'
END
GO
CREATE PROCEDURE CZ_rptIERequired @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT V.MRowID, V.DocumentID, V.DocumentDate, V.ExpectDate, V.TransID, V.BranchID, V.ObjectID, O.ObjectName, V.MemoVN, V.DevShipper,
        V.DevReceiver, D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.StoreID, D.InvQty, D.Remarks
    INTO #rpt
    FROM IV_tblIERequired V INNER JOIN IV_tblIERequiredDetail D ON D.MRowID = V.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = V.ObjectID
    WHERE V.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY V.DocumentID, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpIERequired'
END
GO
-- The confirmation of the voucher @MRowID, line by line.
CREATE PROCEDURE CZ_rptIEConfirm @MRowID nvarchar(50), @MenuID nvarchar(50) = '', @OutputName nvarchar(100)
AS
BEGIN
    SELECT C.MRowID, C.DocumentID, C.DocumentDate, C.ConfirmDate, C.TransID, C.BranchID, C.ObjectID, C.MemoVN, C.DevNumber, C.DevName, C.DevTruck,
        C.DevDriver, D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.StoreID, D.LocationID, D.ItemLot, D.ItemSeri, D.InvQtyIV, D.InvQty, D.Remarks
    INTO #rpt
    FROM IV_tblIEConfirm C INNER JOIN IV_tblIEConfirmDetail D ON D.MRowID = C.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE C.MRowID = @MRowID
    ORDER BY D.IsImport, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpIEConfirm'
END
GO
-- CZ: the prints of documents (007), filling the z<OutputName>_... table the print layout reads.

-- The sales documents that 032 prints itself: a master plan's lines (SI_frmMasterPlan), a packing list
-- (SI_frmPackingList) and a sales plan (SI_frmSellingPlan), each header repeated on its lines.
CREATE PROCEDURE CZ_rptMasterPlan @SOMRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT S.DocumentID AS SOID, S.DocumentDate AS SODate, S.CusObjectID, O.ObjectName, P.DocumentDate, P.MemoVN, P.Remarks, D.ItemID,
        I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.InvQtyRQ, D.InvQtyBA, D.InvQtyPR, D.InvQtyMR, D.InvQtyOR, D.iRow
    INTO #rpt
    FROM SI_tblMasterPlanDetail D INNER JOIN SI_tblMasterPlan P ON P.SOMRowID = D.SOMRowID LEFT JOIN SI_tblSellingOrder S ON S.MRowID = P.SOMRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = S.CusObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE P.SOMRowID = @SOMRowID
    ORDER BY D.iRow
    EXEC SI_spReportOut @OutputName, '_CZ_tmpMasterPlan'
END
GO
CREATE PROCEDURE CZ_rptPackingList @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.PackingNo, P.PackingDate, P.InvoiceNo, P.InvoiceDate, P.ShipmentDate, P.ObjectID, O.ObjectName, O.Address, P.Consignee, P.OrderNo,
        P.Payment, P.LCNo, P.BLNo, P.ContNo, P.SealNo, P.Vessel, P.Port1, P.Port2, P.MemoVN, D.ItemID, D.ItemNo, D.ItemName, D.ColorID, D.ItemSize,
        D.InvQty, D.InvUnit, D.OrglAmt, D.PcsInBox, D.NumberBox, D.PcsWeight, D.NetWeight, D.GrossWeight, D.Remarks
    INTO #rpt
    FROM SI_tblPackingListDetail D INNER JOIN SI_tblPackingList P ON P.MRowID = D.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
    WHERE P.MRowID = @MRowID
    ORDER BY D.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpPackingList'
END
GO
CREATE PROCEDURE CZ_rptSellingPlan @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT P.PeriodID, P.ObjectID, O.ObjectName, P.SalesmanID, P.MemoVN, D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.InvUnit, D.BaseAmt, D.Remarks
    INTO #rpt
    FROM SI_tblSellingPlanDetail D INNER JOIN SI_tblSellingPlan P ON P.MRowID = D.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE P.MRowID = @MRowID
    ORDER BY D.iRow, D.ItemID
    EXEC SI_spReportOut @OutputName, '_SI_tmpSellingPlan'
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
    SELECT D.MRowID, D.iRow, D.DetailID, L.DetailName, D.PlanDate, D.PlanHour, D.ExecutorID, D.DepartmentID, D.Remarks INTO #rpt2
    FROM FM_tblMaintenancePlanDetail D LEFT JOIN FM_tblDetailList L ON L.DetailID = D.DetailID WHERE D.MRowID = @MRowID ORDER BY D.PlanDate, D.iRow
    EXEC FM_spReportOut @OutputName, '_CZ_tmpMaintenancePlan2', '#rpt2'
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
    SELECT D.MRowID, D.iRow, D.DetailID, L.DetailName, D.ResultDate, D.ResultHour, D.ExecutorID, D.DepartmentID, D.Remarks INTO #rpt2
    FROM FM_tblMaintenanceResultDetail D LEFT JOIN FM_tblDetailList L ON L.DetailID = D.DetailID WHERE D.MRowID = @MRowID
    ORDER BY D.ResultDate, D.iRow
    EXEC FM_spReportOut @OutputName, '_CZ_tmpMaintenanceResult2', '#rpt2'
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
-- The journal entries listed under @SessionID (AP_DocumentList, CFID MRowID) for their print (GJ.1): one row a line, with
-- the entry's header, branch and the names of the line's account and object.
CREATE PROCEDURE CZ_rptGeneralEntry @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, B.BranchName, G.ObjectID, O.ObjectName, G.MemoVN, G.MemoEG,
        D.iRow, D.AccountID, A.AccountName, D.OffsetID, D.ObjectID AS DObjectID, P.ObjectName AS DObjectName, D.Debit, D.Credit, D.Remarks
    INTO #R
    FROM GJ_tblJournalEntry G INNER JOIN GJ_tblJournalEntryDetail D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblAccountList A ON A.AccountID = D.AccountID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
        LEFT JOIN CF_tblObjectList P ON P.ObjectID = D.ObjectID LEFT JOIN AP_tblBranchList B ON B.BranchID = G.BranchID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC GJ_spReportOut @OutputName, '_CZ_tmpGeneralEntry'
END
GO
-- The receipt and payment vouchers listed under @SessionID for their print (RV.1, BR.1, PV.1, BP.1): one row a line, with
-- the voucher's header, its object and cash account.
CREATE PROCEDURE CZ_rptCashVoucher @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT V.MRowID, V.DocumentID, V.DocumentDate, V.TransID, V.BranchID, B.BranchName, V.ObjectID, O.ObjectName, O.Address, V.Payer,
        V.MemoVN, V.CashAcctID, V.OrglID, V.OrglRate, V.OrglAmt AS DocOrglAmt, V.BaseAmt AS DocBaseAmt, V.VoucherCount, D.iRow, D.OffAcctID1,
        D.RefID, D.OrglAmt, D.BaseAmt, D.Remarks
    INTO #R
    FROM CB_tblPRVoucher V INNER JOIN CB_tblPRVoucherDetail D ON D.MRowID = V.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = V.ObjectID LEFT JOIN AP_tblBranchList B ON B.BranchID = V.BranchID
    WHERE V.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY V.DocumentID, D.iRow
    EXEC GJ_spReportOut @OutputName, '_CZ_tmpCashVoucher'
END
GO
-- The retail bills listed under @SessionID (AP_DocumentList, CFID MRowID; 017 RM_frmSellingItem's bill prints), one row
-- per line with the bill's customer, loyal customer, payment and change.
CREATE PROCEDURE CZ_rptRetailBill @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_CZ_tmpRetailBill'
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.BranchID, B.BranchName, B.BranchAddress, G.ShiftID, G.RetailID, G.CreatorID, G.MemoVN,
        G.CusObjectID, G.InvName, G.InvAddress, G.TaxCode, V.VIPMobile, V.VIPName, G.BasePayAmt, G.BaseChangeAmt, D.iRow, D.ItemID, I.ItemName,
        I.InvUMID, D.ItemSeri, D.InvQty, D.InvUnit, D.BaseAmtBefDisc, D.DiscPercent, D.BaseAmtDisc, D.VATID, D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT
    INTO #Bill FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN RM_tblVIPList V ON V.VIPRowID = G.VIPRowID LEFT JOIN AP_tblBranchList B ON B.BranchID = G.BranchID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('SELECT * INTO [' + @T + '] FROM #Bill ORDER BY DocumentID, iRow')
    DROP TABLE #Bill
END
GO
-- A machine schedule @MRowID for its print (CZ_frmProductionMP): its header and object ([z<OutputName>_CZ_tmpProductionMP]),
-- its order lines (...1) and the materials of those lines in the share scheduled (...2).
CREATE PROCEDURE CZ_rptProductionMP @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpProductionMP'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '1]')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '2]')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '3]')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.BranchID, G.MemoVN, G.ObjectID, O.ObjectName, G.StageID, G.FactoryID, G.MachineID '
        + 'INTO [' + @T + '] FROM PM_tblProductionMachine G LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID WHERE G.MRowID = @MRowID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    SET @SQL = 'SELECT D.MRowID, D.iRow, P.DocumentID AS PMID, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, D.InvQty, D.Date1, D.Date2, '
        + 'D.WorkHour, D.Remarks INTO [' + @T + '1] FROM PM_tblProductionMachineDetail D LEFT JOIN PM_tblProductionOrder P ON P.MRowID = D.PMMRowID '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    SET @SQL = 'SELECT D.MRowID, M.MItemID, I.ItemName, I.InvUMID, M.MColorID, M.MItemSize, SUM(M.InvQty * D.InvQty / F.InvQty) AS InvQty '
        + 'INTO [' + @T + '2] FROM PM_tblProductionMachineDetail D INNER JOIN PM_tblProductionOrderF F ON F.RowID = D.PMFRowID AND F.InvQty <> 0 '
        + 'INNER JOIN PM_tblProductionOrderM M ON M.PMFRowID = F.RowID LEFT JOIN CF_tblItemList I ON I.ItemID = M.MItemID WHERE D.MRowID = @MRowID '
        + 'GROUP BY D.MRowID, M.MItemID, I.ItemName, I.InvUMID, M.MColorID, M.MItemSize'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
    -- The orders scheduled (...3), which the machine schedule screen's own print (PM_clsProductionMachine) also reads.
    SET @SQL = 'SELECT DISTINCT D.MRowID, P.DocumentID AS PMID, P.DocumentDate AS PMDate, P.ObjectID, P.MemoVN INTO [' + @T + '3] '
        + 'FROM PM_tblProductionMachineDetail D INNER JOIN PM_tblProductionOrder P ON P.MRowID = D.PMMRowID WHERE D.MRowID = @MRowID'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @MRowID
END
GO
-- The production (PM) and processing (OM) orders listed under @SessionID (AP_tblSessionList, CFID MRowID) for their
-- print, one row a product line with its order's header, into [z<OutputName>_CZ_tmpProductionPM] / [..._CZ_tmpProcessingOM];
-- the finished goods and returns (PF, OF, OT) likewise into [..._CZ_tmpProductionPF].
CREATE PROCEDURE CZ_rptProductionPM @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpProductionPM'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.ObjectID, O.ObjectName, O.Address, G.FactoryID, '
        + 'G.ExecutorID, D.iRow, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, D.StoreID, D.InvQty, D.VolQty, D.InvUnit, D.BaseAmtBefVAT, '
        + 'D.Date1, D.Date2, D.Remarks INTO [' + @T + '] FROM PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderF D ON D.MRowID = G.MRowID '
        + 'LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID '
        + 'WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY G.DocumentID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE CZ_rptProcessingOM @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    EXEC CZ_rptProductionPM @SessionID, @OutputName
    EXEC ('DROP TABLE IF EXISTS [z' + @OutputName + '_CZ_tmpProcessingOM]')
    EXEC ('SELECT * INTO [z' + @OutputName + '_CZ_tmpProcessingOM] FROM [z' + @OutputName + '_CZ_tmpProductionPM]')
END
GO
CREATE PROCEDURE CZ_rptProductionPF @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpProductionPF'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.ObjectID, O.ObjectName, O.Address, P.DocumentID AS PMID, '
        + 'D.iRow, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, D.StoreID, D.InvQty, D.VolQty, D.InvUnit, D.CostAmt, D.BaseAmtBefVAT, '
        + 'D.BaseAmtVAT, D.Remarks INTO [' + @T + '] FROM PM_tblProductionFinished G INNER JOIN PM_tblProductionFinishedF D ON D.MRowID = G.MRowID '
        + 'LEFT JOIN PM_tblProductionOrder P ON P.MRowID = D.PMMRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID '
        + 'WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY G.DocumentID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- The norms (PN) listed under @SessionID (AP_DocumentList): each norm's product with its materials, a line each.
CREATE PROCEDURE CZ_rptProductionNorm @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpProductionNorm'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.MRowID, G.FItemID, F.ItemName AS FItemName, F.InvUMID AS FInvUMID, G.FColorID, G.FItemSize, G.MemoVN, G.ScrapPer, D.iRow, '
        + 'D.MItemID, I.ItemName, I.InvUMID, D.MColorID, D.MItemSize, D.InvQty, D.VolQty, D.InvCost, D.AmtCost INTO [' + @T + '] '
        + 'FROM PM_tblProductionNorm G INNER JOIN PM_tblProductionNormMaterial D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList F ON F.ItemID = G.FItemID '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID '
        + 'WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY G.FItemID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- The sales quotations listed under @SessionID (032 SI_frmSellingQuotation's print), one row per line with the header and
-- its customer.
CREATE PROCEDURE CZ_rptSellingQuotation @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.ObjectID, O.ObjectName, O.Address, O.TAXCode,
        O.Tel, O.Email, G.SalesmanID, G.PaymentID, G.OrglID, G.OrglRate, G.DevName, G.DevAddress, G.DevReceiver, G.DevPayment, D.iRow, D.ItemID,
        I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.InvQty, D.InvUnit, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.DiscPercent, D.OrglAmtDisc,
        D.BaseAmtDisc, D.VATID, D.OrglAmtVAT, D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.Date1, D.Date2, D.Remarks
    INTO #rpt
    FROM SI_tblSellingQuotation G INNER JOIN SI_tblSellingQuotationDetail D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpSellingQuotation'
END
GO
-- The deliveries or returns listed under @SessionID (032 SI_frmSellingItem, SI_frmSellingReturn), their lines of the stores
-- LIKE @StoreID and sizes @ItemSize1..@ItemSize2 with the header and the invoiced customer; [..._CZ_tmpSellingItem1] one row
-- a document with its totals, [..._CZ_tmpSellingItem2] the quantities and amounts by item (the return's print reads all three).
CREATE PROCEDURE CZ_rptSellingItem @SessionID nvarchar(50), @StoreID nvarchar(50) = '%', @ItemSize1 int = 0, @ItemSize2 int = 100,
    @IsSize bit = 0, @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.ObjectID, G.CusObjectID, G.InvObjectID,
        O.ObjectName, O.Address, O.Tel, G.SalesmanID, G.PaymentID, G.OrglID, G.OrglRate, G.InvSeri, G.InvNo, G.InvDate, G.InvName,
        G.InvAddress, G.TaxCode, G.DevName, G.DevAddress, G.DevReceiver, G.DevShipper, G.DevTruck, G.DevDriver, D.iRow, D.ItemID, I.ItemName,
        I.InvUMID, D.ColorID, D.ItemSize, D.StoreID, D.InvQty, D.InvUnit, D.OrglAmtBefDisc, D.BaseAmtBefDisc, D.DiscPercent, D.OrglAmtDisc,
        D.BaseAmtDisc, D.VATID, D.OrglAmtBefVAT, D.BaseAmtBefVAT, D.OrglAmtVAT, D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.Remarks
    INTO #rpt
    FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.InvObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
        AND ISNULL(D.StoreID, '') LIKE ISNULL(@StoreID, '%') AND ISNULL(D.ItemSize, 0) BETWEEN @ItemSize1 AND @ItemSize2
    ORDER BY G.DocumentID, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpSellingItem'
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_CZ_tmpSellingItem'
    EXEC ('DROP TABLE IF EXISTS [' + @T + '1]; DROP TABLE IF EXISTS [' + @T + '2]')
    EXEC ('SELECT MRowID, DocumentID, DocumentDate, ObjectName, MemoVN, SUM(InvQty) AS InvQty, SUM(BaseAmtBefVAT) AS BaseAmtBefVAT, '
        + 'SUM(BaseAmtVAT) AS BaseAmtVAT, SUM(BaseAmtAftVAT) AS BaseAmtAftVAT INTO [' + @T + '1] FROM #rpt '
        + 'GROUP BY MRowID, DocumentID, DocumentDate, ObjectName, MemoVN')
    EXEC ('SELECT ItemID, ItemName, InvUMID, SUM(InvQty) AS InvQty, SUM(BaseAmtBefVAT) AS BaseAmtBefVAT, SUM(BaseAmtVAT) AS BaseAmtVAT, '
        + 'SUM(BaseAmtAftVAT) AS BaseAmtAftVAT INTO [' + @T + '2] FROM #rpt GROUP BY ItemID, ItemName, InvUMID')
END
GO
-- The sales invoices (SV) listed under @SessionID (032 SI_frmSellingInvoice), one row per billed line with the header and
-- the invoiced customer; and the VAT invoice (Inv) of the one delivery, return or retail bill @EntryID, from its own Inv* fields.
CREATE PROCEDURE CZ_rptSellingInvoice @SessionID nvarchar(50), @OutputName nvarchar(100), @EntryID nvarchar(50) = NULL
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.ObjectID, G.InvObjectID, O.ObjectName, O.Address,
        G.OrglID, G.OrglRate, G.InvForm, G.InvCode, G.InvSeri, G.InvNo, G.InvDate, G.InvName, G.InvAddress, G.TaxCode, G.InvBuyer, G.InvRemarks,
        D.iRow, D.SIMRowID, D.ItemName, D.VATID, D.BaseAmtBefDisc, D.BaseAmtDisc, D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT, D.OrglAmtBefVAT,
        D.OrglAmtVAT, D.OrglAmtAftVAT, D.Remarks
    INTO #rpt
    FROM SI_tblSellingInvoice G INNER JOIN SI_tblSellingInvoiceItem D ON D.MRowID = G.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.InvObjectID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    INSERT INTO #rpt SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.ObjectID, G.InvObjectID, O.ObjectName,
        O.Address, G.OrglID, G.OrglRate, G.InvForm, G.InvCode, G.InvSeri, G.InvNo, G.InvDate, G.InvName, G.InvAddress, G.TaxCode, G.InvBuyer,
        G.InvRemarks, D.iRow, G.MRowID, I.ItemName, D.VATID, D.BaseAmtBefDisc, D.BaseAmtDisc, D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT,
        D.OrglAmtBefVAT, D.OrglAmtVAT, D.OrglAmtAftVAT, D.Remarks
    FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.InvObjectID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.MRowID = @EntryID
    ORDER BY D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpSellingInvoice'
END
GO
-- The production plan @PPMRowID (PP) for its print: its products (1), the production and stock allocation per product (2) and
-- the materials needed (3).
CREATE PROCEDURE CZ_rptProductionPlan @PPMRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpProductionPlan'
    EXEC ('DROP TABLE IF EXISTS [tempdb]..[' + @T + '1]')
    EXEC ('DROP TABLE IF EXISTS [tempdb]..[' + @T + '2]')
    EXEC ('DROP TABLE IF EXISTS [tempdb]..[' + @T + '3]')
    SET @SQL = 'SELECT D.MRowID, D.iRow, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, D.InvQty, D.VolQty, D.Date1, D.Date2 INTO [tempdb]..[' + @T + '1] '
        + 'FROM PM_tblProductionPlanF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @PPMRowID
    SET @SQL = 'SELECT D.MRowID, D.iRow, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, D.InvQtyRQ, D.InvQtyBA, D.InvQtyRS, D.InvQty, '
        + 'D.Date1, D.Date2 INTO [tempdb]..[' + @T + '2] FROM PM_tblProductionPlanP D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @PPMRowID
    SET @SQL = 'SELECT D.MRowID, D.iRow, D.MItemID, I.ItemName, I.InvUMID, D.MColorID, D.MItemSize, D.InvQty, D.VolQty, D.Date1, D.Date2 INTO [tempdb]..[' + @T + '3] '
        + 'FROM PM_tblProductionPlanM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @PPMRowID
END
GO
-- The material plan's print (CZ_frmProductionPB, PB): its products (1), the products still to make (2) and the
-- materials with the stock used (3), written into the tempdb tables the print reads.
CREATE PROCEDURE CZ_rptProductionPB @PBMRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpProductionMaterial'
    EXEC ('DROP TABLE IF EXISTS [tempdb]..[' + @T + '1]')
    EXEC ('DROP TABLE IF EXISTS [tempdb]..[' + @T + '2]')
    EXEC ('DROP TABLE IF EXISTS [tempdb]..[' + @T + '3]')
    SET @SQL = 'SELECT D.MRowID, D.iRow, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, D.InvQty, D.VolQty, D.Date1, D.Date2 INTO [tempdb]..[' + @T + '1] '
        + 'FROM PM_tblProductionMaterialF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @PBMRowID
    SET @SQL = 'SELECT D.MRowID, D.iRow, D.FItemID, I.ItemName, I.InvUMID, D.FColorID, D.FItemSize, D.InvQtyRQ, D.InvQtyBA, D.InvQtyRS, D.InvQty, '
        + 'D.Date1, D.Date2 INTO [tempdb]..[' + @T + '2] FROM PM_tblProductionMaterialP D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @PBMRowID
    SET @SQL = 'SELECT D.MRowID, D.iRow, D.MItemID, I.ItemName, I.InvUMID, D.MColorID, D.MItemSize, D.InvQtyDM, D.InvQtyBA, D.InvQty, D.VolQty, D.Date1, D.Date2 INTO [tempdb]..[' + @T + '3] '
        + 'FROM PM_tblProductionMaterialM D LEFT JOIN CF_tblItemList I ON I.ItemID = D.MItemID WHERE D.MRowID = @MRowID ORDER BY D.iRow'
    EXEC sp_executesql @SQL, N'@MRowID nvarchar(50)', @MRowID = @PBMRowID
END
GO
-- The glass orders (SOPA, 032 SI_frmSellingOrderCZ) listed under @SessionID: [..._CZ_tmpSellingOrderCZ] one row a line with
-- its length and width, the header and the customer; [..._CZ_tmpSellingOrderCZ1] one row an order with its totals.
CREATE PROCEDURE CZ_rptSellingOrderCZ @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.CusObjectID, O.ObjectName, O.Address,
        O.TAXCode, O.Tel, G.SalesmanID, G.PaymentID, G.OrglID, G.OrglRate, G.DevName, G.DevAddress, G.DevReceiver, G.DevPONumber,
        D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.Length, D.Width, D.InvQty, D.InvUnit, D.OrglAmtBefDisc,
        D.BaseAmtBefDisc, D.DiscPercent, D.OrglAmtDisc, D.BaseAmtDisc, D.VATID, D.OrglAmtBefVAT, D.BaseAmtBefVAT, D.OrglAmtVAT,
        D.BaseAmtVAT, D.OrglAmtAftVAT, D.BaseAmtAftVAT, D.Date1, D.Date2, D.Remarks
    INTO #rpt
    FROM SI_tblSellingOrder G INNER JOIN SI_tblSellingOrderDetail D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.CusObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpSellingOrderCZ'
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_CZ_tmpSellingOrderCZ1'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('SELECT MRowID, DocumentID, DocumentDate, ObjectName, MemoVN, SUM(InvQty) AS InvQty, SUM(BaseAmtBefVAT) AS BaseAmtBefVAT, '
        + 'SUM(BaseAmtVAT) AS BaseAmtVAT, SUM(BaseAmtAftVAT) AS BaseAmtAftVAT INTO [' + @T + '] FROM #rpt '
        + 'GROUP BY MRowID, DocumentID, DocumentDate, ObjectName, MemoVN')
END
GO
-- The glass delivery note (SIPA, 007 CZ_frmSellingItemCZ's first option): the sales listed under @SessionID as
-- CZ_rptSellingItem gives them (its [..._CZ_tmpSellingItem1] and [...2], which the note also reads), and
-- [..._CZ_tmpSellingItemCZ] one row a line with its length and width.
CREATE PROCEDURE CZ_rptSellingItemCZ @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    EXEC CZ_rptSellingItem @SessionID = @SessionID, @OutputName = @OutputName
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.CusObjectID, G.InvObjectID,
        O.ObjectName, O.Address, O.Tel, G.SalesmanID, G.DevName, G.DevAddress, G.DevReceiver, G.DevShipper, G.DevTruck, G.DevDriver,
        D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.Length, D.Width, D.StoreID, D.InvQty, D.InvUnit,
        D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT, D.Remarks
    INTO #rpt
    FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.InvObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpSellingItemCZ'
END
GO
-- The production or processing request @MRowID (MQ, OQ) for its print: the header with the customer and each product line.
CREATE PROCEDURE CZ_rptProductionRequired @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.MemoEG, G.ObjectID, O.ObjectName, O.Address,
        G.ExecutorID, G.FactoryID, D.iRow, D.FItemID, I.ItemName, I.InvUMID, I.VolUMID, D.FColorID, D.FItemSize, D.StoreID, D.Date1, D.Date2,
        D.Factor, D.InvQty, D.VolQty, D.IsScrap, D.Remarks
    INTO #rpt
    FROM PM_tblProductionRequired G INNER JOIN PM_tblProductionRequiredF D ON D.MRowID = G.MRowID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID
    WHERE G.MRowID = @MRowID
    ORDER BY D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpProductionRequired'
END
GO
-- The material transfers (MR, OR) listed under @SessionID (AP_DocumentList) for their print, one row a line with its
-- document's header and the order that receives it, into [z<OutputName>_CZ_tmpProductionMR].
CREATE PROCEDURE CZ_rptProductionMR @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CZ_tmpProductionMR'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.MemoVN, G.ObjectID, O.ObjectName, O.Address, P.DocumentID AS PMID, '
        + 'D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.StoreID, D.InvQty, D.Remarks INTO [' + @T + '] '
        + 'FROM PM_tblProductionTransfer G INNER JOIN PM_tblProductionTransferDetail D ON D.MRowID = G.MRowID '
        + 'LEFT JOIN PM_tblProductionOrder P ON P.MRowID = D.PMMRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID '
        + 'LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID '
        + 'WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY G.DocumentID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- The comparisons of production and processing orders (PC, OC) listed under @SessionID (AP_DocumentList) for their
-- print, one row an adjustment line with its document's header and order, into [z<OutputName>_CZ_tmpProductionPC].
CREATE PROCEDURE CZ_rptProductionPC @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.InvNo, G.Date1, G.Date2, G.MemoVN, P.DocumentID AS PMID,
        P.DocumentDate AS PMDate, P.ObjectID, O.ObjectName, O.Address, D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.ColorID, D.ItemSize, D.InvQty,
        D.InvUnit, D.BaseAmtBefVAT, D.VATID, D.BaseAmtVAT, D.BaseAmtAftVAT, D.Remarks
    INTO #rpt
    FROM PM_tblProductionCompared G INNER JOIN PM_tblProductionComparedDetail D ON D.MRowID = G.MRowID
        LEFT JOIN PM_tblProductionOrder P ON P.MRowID = G.PMMRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = P.ObjectID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpProductionPC'
END
GO
-- The receipt and payment requests (DR, DP) listed under @SessionID (AP_DocumentList, CFID MRowID) for their print: one row a
-- request with its object, branch and type in [z<OutputName>_CB_rptPRRequest], its lines in [..._CB_rptPRRequest1].
CREATE PROCEDURE CZ_rptPRRequest @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT R.MRowID, R.DocumentID, R.DocumentDate, R.RequestDate, R.TransID, R.BranchID, B.BranchName, R.ObjectID, O.ObjectName, O.Address,
        R.Payer, R.PRTypeID, T.PRTypeName, R.MemoVN, R.MemoEG, R.OrglID, R.OrglRate, R.OrglAmt, R.BaseAmt, R.VoucherNumber, R.CreatorID
    INTO #R
    FROM CB_tblPRRequest R LEFT JOIN CF_tblObjectList O ON O.ObjectID = R.ObjectID LEFT JOIN AP_tblBranchList B ON B.BranchID = R.BranchID
        LEFT JOIN CF_tblPRTypeList T ON T.PRTypeID = R.PRTypeID
    WHERE R.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY R.DocumentID
    EXEC GJ_spReportOut @OutputName, '_CB_rptPRRequest'
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_CB_rptPRRequest1'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT R.MRowID, R.DocumentID, D.iRow, D.DebtID, D.RefID, D.OrglID, D.OrglRate, D.VATID, D.OrglAmt1, D.BaseAmt1, D.OrglAmt2, '
        + 'D.BaseAmt2, D.OrglAmt, D.BaseAmt, D.InvSeri, D.InvNo, D.InvDate, D.Remarks INTO [' + @T + '] '
        + 'FROM CB_tblPRRequest R INNER JOIN CB_tblPRRequestDetail D ON D.MRowID = R.MRowID '
        + 'WHERE R.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''MRowID'') ORDER BY R.DocumentID, D.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
-- The item cards (CF Card layout) of the documents listed under @SessionID (AP_DocumentList), one row a line with its
-- document's header, into [z<OutputName>_CZ_tmpItemCard]. @TranID names the kind of document: 'PI' the receipts that buy
-- (purchases, CZ_frmPurchasingItem, and new assets, CZ_frmNewAsset, each asset a card), 'PF' the finished goods received
-- (PF, OF, OT) and 'II' the stock receipts.
CREATE PROCEDURE CZ_rptItemCard @SessionID nvarchar(50), @TranID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.ObjectID, O.ObjectName, G.MemoVN, D.iRow, D.ItemID, I.ItemName,
        I.InvUMID, D.StoreID, S.StoreName, D.InvQty, D.InvCost, D.BaseAmtBefVAT AS CostAmt, D.Remarks
    INTO #rpt
    FROM PI_tblPurchasingItem G INNER JOIN PI_tblPurchasingItemDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN CF_tblStoreList S ON S.StoreID = D.StoreID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE @TranID = 'PI' AND G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    INSERT INTO #rpt SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.ObjectID, O.ObjectName, G.MemoVN, D.iRow, D.AssetID,
        A.AssetName, NULL, NULL, NULL, D.InvQty, D.InvUnit, D.BaseAmtBefVAT, D.Remarks
    FROM FA_tblNewAsset G INNER JOIN FA_tblNewAssetDetail D ON D.MRowID = G.MRowID LEFT JOIN FA_tblAssetList A ON A.AssetID = D.AssetID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE @TranID = 'PI' AND G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    INSERT INTO #rpt SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.ObjectID, O.ObjectName, G.MemoVN, D.iRow, D.FItemID,
        I.ItemName, I.InvUMID, D.StoreID, S.StoreName, D.InvQty, D.InvCost, D.CostAmt, D.Remarks
    FROM PM_tblProductionFinished G INNER JOIN PM_tblProductionFinishedF D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID
        LEFT JOIN CF_tblStoreList S ON S.StoreID = D.StoreID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE @TranID = 'PF' AND G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    INSERT INTO #rpt SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, G.ObjectID, O.ObjectName, G.MemoVN, D.iRow, D.ItemID,
        I.ItemName, I.InvUMID, D.StoreID, S.StoreName, D.InvQty, D.InvCost, D.CostAmt, D.Remarks
    FROM IV_tblIEInventory G INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN CF_tblStoreList S ON S.StoreID = D.StoreID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE @TranID = 'II' AND G.MRowID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'MRowID')
    ORDER BY G.DocumentID, D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpItemCard'
END
GO
-- The export that is also the internal transport invoice (layout InvIT) of the document @MRowID: a transfer out to another
-- branch (TE, IV_tblTransferItem) or materials sent to a processor (OE, PM_tblProductionMExport). Its lines go into
-- [z<OutputName>_CZ_tmpTransferInvDetail]; its header, with the receiving branch or processor and the lines' totals, into
-- [z<OutputName>_CZ_tmpTransferInv].
CREATE PROCEDURE CZ_rptTransferInv @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    SELECT D.MRowID, D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.StoreID1 AS StoreID, S.StoreName, D.InvQty, D.InvCost, D.CostAmt, D.Remarks
    INTO #rpt
    FROM IV_tblTransferItemDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblStoreList S ON S.StoreID = D.StoreID1
    WHERE D.MRowID = @MRowID
    ORDER BY D.iRow
    INSERT INTO #rpt SELECT D.MRowID, D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.StoreID, S.StoreName, D.InvQty, 0, 0, D.Remarks
    FROM PM_tblProductionMExportDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN CF_tblStoreList S ON S.StoreID = D.StoreID
    WHERE D.MRowID = @MRowID
    ORDER BY D.iRow
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpTransferInvDetail'
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, B.BranchName, G.ITBranchID, T.BranchName AS ITBranchName,
        T.BranchAddress AS ITBranchAddress, G.ObjectID, O.ObjectName, O.Address, G.InvForm, G.InvSeri, G.InvNo, G.DevName, G.DevAddress,
        G.DevShipper, G.DevReceiver, G.DevTruck, G.DevDriver, G.MemoVN,
        (SELECT SUM(D.InvQty) FROM IV_tblTransferItemDetail D WHERE D.MRowID = G.MRowID) AS InvQty,
        (SELECT SUM(D.CostAmt) FROM IV_tblTransferItemDetail D WHERE D.MRowID = G.MRowID) AS CostAmt
    INTO #rpt2
    FROM IV_tblTransferItem G LEFT JOIN AP_tblBranchList B ON B.BranchID = G.BranchID LEFT JOIN AP_tblBranchList T ON T.BranchID = G.ITBranchID
        LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE G.MRowID = @MRowID
    INSERT INTO #rpt2 SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.BranchID, B.BranchName, NULL, NULL, NULL, G.ObjectID, O.ObjectName,
        O.Address, NULL, NULL, NULL, O.ObjectName, O.Address, NULL, NULL, NULL, NULL, G.MemoVN,
        (SELECT SUM(D.InvQty) FROM PM_tblProductionMExportDetail D WHERE D.MRowID = G.MRowID), 0
    FROM PM_tblProductionMExport G LEFT JOIN AP_tblBranchList B ON B.BranchID = G.BranchID LEFT JOIN CF_tblObjectList O ON O.ObjectID = G.ObjectID
    WHERE G.MRowID = @MRowID
    EXEC CZ_spReportOut @OutputName, '_CZ_tmpTransferInv', '#rpt2'
END
GO
