-- OM: outsourced processing (024): the setup Libs JS_OMSetup reads. Its requests, orders, material issues and receipts,
-- transfers, finished goods, returns, invoices, comparisons and prices share the production tables of PM.sql.

-- IsDenyOEOverOM / IsDenyOFOverOM are the tolerances (percent) over the order that issues and receipts may reach.
CREATE TABLE OM_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    IsOMNonePP bit NOT NULL DEFAULT 0,
    iDenyEarlyDay int NOT NULL DEFAULT 0,
    iDenyOverDay int NOT NULL DEFAULT 0,
    IsDenyOEOverOM decimal(28, 4) NOT NULL DEFAULT 0,
    IsDenyOFOverOM decimal(28, 4) NOT NULL DEFAULT 0,
    IsAllowOMChangeF bit NOT NULL DEFAULT 0,
    IsAllowOMChangeM bit NOT NULL DEFAULT 0,
    IsAllowOEChangeM bit NOT NULL DEFAULT 0,
    IsAllowOFQtyEditM bit NOT NULL DEFAULT 0,
    IsColorOM bit NOT NULL DEFAULT 0,
    IsOMPrice bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE OM_spSetup_Save @IsOMNonePP bit, @iDenyEarlyDay int, @iDenyOverDay int, @IsAllowOMChangeF bit, @IsAllowOMChangeM bit,
    @IsAllowOEChangeM bit, @IsAllowOFQtyEditM bit, @IsDenyOEOverOM decimal(28, 4), @IsDenyOFOverOM decimal(28, 4), @IsColorOM bit,
    @IsOMPrice bit, @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM OM_tblSetup WHERE IsActive = 1) INSERT INTO OM_tblSetup (IsActive) VALUES (1)
    UPDATE OM_tblSetup SET IsOMNonePP = @IsOMNonePP, iDenyEarlyDay = @iDenyEarlyDay, iDenyOverDay = @iDenyOverDay,
        IsAllowOMChangeF = @IsAllowOMChangeF, IsAllowOMChangeM = @IsAllowOMChangeM, IsAllowOEChangeM = @IsAllowOEChangeM,
        IsAllowOFQtyEditM = @IsAllowOFQtyEditM, IsDenyOEOverOM = @IsDenyOEOverOM, IsDenyOFOverOM = @IsDenyOFOverOM, IsColorOM = @IsColorOM,
        IsOMPrice = @IsOMPrice, CreatorID = @CreatorID
    WHERE IsActive = 1
END
GO

CREATE TABLE OM_tblProcessingInvoiceDetailTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE OM_spProcessingInvoiceDetailTmp_Save @SRowID nvarchar(50) = NULL, @OFMRowID nvarchar(50) = NULL,
    @OFDRowID nvarchar(50) = NULL, @ItemID nvarchar(50) = NULL, @ColorID nvarchar(50) = NULL, @ItemSize nvarchar(50) = NULL,
    @InvQty decimal(28, 4) = NULL, @InvUnit decimal(28, 4) = NULL, @BaseAmtBefVAT decimal(28, 4) = NULL,
    @VATID nvarchar(50) = NULL, @BaseAmtVAT decimal(28, 4) = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL,
    @SessionID nvarchar(50)
AS
    INSERT INTO OM_tblProcessingInvoiceDetailTmp (SessionID, RowID, OFMRowID, OFDRowID, ItemID, ColorID, ItemSize, InvQty, InvUnit, BaseAmtBefVAT, VATID, BaseAmtVAT, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @OFMRowID, @OFDRowID, @ItemID, @ColorID, @ItemSize, ISNULL(@InvQty, 0), ISNULL(@InvUnit, 0), ISNULL(@BaseAmtBefVAT, 0), @VATID, ISNULL(@BaseAmtVAT, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE TABLE OM_tblProcessingPriceDetailTmp (
    SessionID nvarchar(50) NULL,
    RowID nvarchar(50) NULL,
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
CREATE PROCEDURE OM_spProcessingPriceDetailTmp_Save @SRowID nvarchar(50) = NULL, @ItemID nvarchar(50) = NULL,
    @ColorID nvarchar(50) = NULL, @ItemSize nvarchar(50) = NULL, @InvQty decimal(28, 4) = NULL, @InvCost decimal(28, 4) = NULL,
    @VolCost decimal(28, 4) = NULL, @IsVolPrice bit = NULL, @Remarks nvarchar(500) = NULL, @iRow int = NULL,
    @SessionID nvarchar(50)
AS
    INSERT INTO OM_tblProcessingPriceDetailTmp (SessionID, RowID, ItemID, ColorID, ItemSize, InvQty, InvCost, VolCost, IsVolPrice, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @ItemID, @ColorID, @ItemSize, ISNULL(@InvQty, 0), ISNULL(@InvCost, 0), ISNULL(@VolCost, 0), ISNULL(@IsVolPrice, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE PROCEDURE OM_spProcessingInvoice_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @ObjectID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @MemoVN nvarchar(500) = NULL, @TransID nvarchar(50) = NULL,
    @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL, @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM OM_tblProcessingInvoice WHERE MRowID = @MRowID)
        INSERT INTO OM_tblProcessingInvoice (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE OM_tblProcessingInvoice SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, ObjectID = @ObjectID,
        BranchID = @BranchID, MemoVN = @MemoVN, TransID = @TransID, AutomaticText = @AutomaticText,
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM OM_tblProcessingInvoiceDetail WHERE MRowID = @MRowID
    INSERT INTO OM_tblProcessingInvoiceDetail (RowID, MRowID, OFMRowID, OFDRowID, ItemID, ColorID, ItemSize, InvQty, InvUnit, BaseAmtBefVAT, VATID, BaseAmtVAT, Remarks, iRow)
    SELECT RowID, @MRowID, OFMRowID, OFDRowID, ItemID, ColorID, ItemSize, InvQty, InvUnit, BaseAmtBefVAT, VATID, BaseAmtVAT, Remarks, iRow FROM OM_tblProcessingInvoiceDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM OM_tblProcessingInvoiceDetailTmp WHERE SessionID = @SessionID
    UPDATE PM_tblProductionFinished SET IsHadOV = CASE WHEN EXISTS (SELECT 1 FROM OM_tblProcessingInvoiceDetail D
        WHERE D.OFMRowID = PM_tblProductionFinished.MRowID) THEN 1 ELSE 0 END
END
GO
CREATE PROCEDURE OM_spProcessingInvoice_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM OM_tblProcessingInvoiceDetail WHERE MRowID = @MRowID
    DELETE FROM OM_tblProcessingInvoice WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
    DELETE FROM DM_tblDebtList WHERE MRowID = @MRowID
    UPDATE PM_tblProductionFinished SET IsHadOV = CASE WHEN EXISTS (SELECT 1 FROM OM_tblProcessingInvoiceDetail D
        WHERE D.OFMRowID = PM_tblProductionFinished.MRowID) THEN 1 ELSE 0 END
END
GO
CREATE PROCEDURE OM_spProcessingPrice_Save @MRowID nvarchar(50), @DocumentID nvarchar(50) = NULL, @DocumentDate datetime = NULL,
    @ObjectID nvarchar(50) = NULL, @BranchID nvarchar(50) = NULL, @MemoVN nvarchar(500) = NULL, @TransID nvarchar(50) = NULL,
    @AutomaticText nvarchar(500) = NULL, @CreatorID nvarchar(50) = NULL, @iSave tinyint = NULL, @SessionID nvarchar(50) = NULL
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM OM_tblProcessingPrice WHERE MRowID = @MRowID)
        INSERT INTO OM_tblProcessingPrice (MRowID, CreatorID) VALUES (@MRowID, @CreatorID)
    UPDATE OM_tblProcessingPrice SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, ObjectID = @ObjectID,
        BranchID = @BranchID, MemoVN = @MemoVN, TransID = @TransID, AutomaticText = @AutomaticText,
        PeriodID = (SELECT TOP 1 PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2), StampID = NEWID()
    WHERE MRowID = @MRowID
    DELETE FROM OM_tblProcessingPriceDetail WHERE MRowID = @MRowID
    INSERT INTO OM_tblProcessingPriceDetail (RowID, MRowID, ItemID, ColorID, ItemSize, InvQty, InvCost, VolCost, IsVolPrice, Remarks, iRow)
    SELECT RowID, @MRowID, ItemID, ColorID, ItemSize, InvQty, InvCost, VolCost, IsVolPrice, Remarks, iRow FROM OM_tblProcessingPriceDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM OM_tblProcessingPriceDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE OM_spProcessingPrice_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM OM_tblProcessingPriceDetail WHERE MRowID = @MRowID
    DELETE FROM OM_tblProcessingPrice WHERE MRowID = @MRowID
END
GO
-- The price of processing an item for the object at @Date: the newest price list of the object and branch dated on or
-- before it, its line for the item (colour ZZZ: any) with the largest quantity break not above @InvQty.
CREATE PROCEDURE OM_spProcessingPrice_Get @Date datetime, @BranchID nvarchar(50) = '', @ObjectID nvarchar(50), @ItemID nvarchar(50),
    @ColorID nvarchar(50) = 'ZZZ', @ItemSize int = 0, @InvQty decimal(28, 4) = 0
AS
    SELECT TOP 1 D.InvCost, D.VolCost, D.IsVolPrice FROM OM_tblProcessingPrice G INNER JOIN OM_tblProcessingPriceDetail D ON D.MRowID = G.MRowID
    WHERE (G.ObjectID = @ObjectID) AND (ISNULL(@BranchID, '') = '' OR G.BranchID = @BranchID) AND (G.DocumentDate <= @Date) AND (D.ItemID = @ItemID)
        AND (ISNULL(@ColorID, 'ZZZ') = 'ZZZ' OR ISNULL(D.ColorID, '') IN ('', @ColorID)) AND (D.InvQty <= ISNULL(@InvQty, 0))
    ORDER BY G.DocumentDate DESC, D.InvQty DESC
GO
-- The order's unit prices put on its receipts (OF lines of order @MRowID), with their amounts.
CREATE PROCEDURE OM_spProcessingFinished_Price @MRowID nvarchar(50)
AS
    UPDATE PM_tblProductionFinishedF SET InvUnit = (SELECT F.InvUnit FROM PM_tblProductionOrderF F WHERE F.RowID = PM_tblProductionFinishedF.PMFRowID),
        BaseAmtBefVAT = InvQty * (SELECT F.InvUnit FROM PM_tblProductionOrderF F WHERE F.RowID = PM_tblProductionFinishedF.PMFRowID)
    WHERE PMMRowID = @MRowID AND PMFRowID IN (SELECT RowID FROM PM_tblProductionOrderF)
GO
-- The object's finished goods received (OF) up to @Date booked without VAT (IsNoneVAT) and not yet invoiced, as invoice lines.
CREATE PROCEDURE OM_spProcessingInvoiceDetail_OF @SessionID nvarchar(50) = '', @ObjectID nvarchar(50), @Date datetime
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, F.MRowID AS OFMRowID, F.RowID AS OFDRowID, F.FItemID AS ItemID, F.FColorID AS ColorID, CONVERT(nvarchar(50), F.FItemSize) AS ItemSize,
        F.InvQty - ISNULL((SELECT SUM(V.InvQty) FROM OM_tblProcessingInvoiceDetail V WHERE V.OFDRowID = F.RowID), 0) AS InvQty, F.InvUnit,
        (F.InvQty - ISNULL((SELECT SUM(V.InvQty) FROM OM_tblProcessingInvoiceDetail V WHERE V.OFDRowID = F.RowID), 0)) * F.InvUnit AS BaseAmtBefVAT,
        F.VATID, CONVERT(decimal(28, 4), 0) AS BaseAmtVAT, F.iRow, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, I.InVATID
    FROM PM_tblProductionFinished G INNER JOIN PM_tblProductionFinishedF F ON F.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID
    WHERE (G.TransID = 'OF') AND (G.ObjectID = @ObjectID) AND (G.DocumentDate <= @Date) AND (G.IsNoneVAT = 1)
        AND (F.InvQty > ISNULL((SELECT SUM(V.InvQty) FROM OM_tblProcessingInvoiceDetail V WHERE V.OFDRowID = F.RowID), 0))
    ORDER BY G.DocumentDate, F.iRow
GO
-- The order's products received and not yet returned, for a return (OT).
CREATE PROCEDURE OM_spProcessingReturnF_PMID @PMID nvarchar(50), @TransID nvarchar(50) = 'OM'
AS
    EXEC PM_spProductionFinishedF_PMID @PMID, @TransID
GO
CREATE PROCEDURE OM_spProcessingReturnM_Calc @MRowID nvarchar(50) = '', @SessionID nvarchar(50)
AS
    EXEC PM_spProductionFinishedM_Calc @MRowID, @SessionID
GO
-- Products returned (OT, IsOT) over what was received of the order line; materials given back over what was used.
CREATE PROCEDURE OM_spProcessingReturnF_OverOF @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT T.FItemID AS ItemID, I.ItemName, SUM(T.InvQty) AS InvQtyOT,
        ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID
            WHERE R.PMFRowID = T.PMFRowID AND H.IsOT = 0), 0) AS InvQtyOF
    FROM PM_tblProductionFinishedFTmp T LEFT JOIN CF_tblItemList I ON I.ItemID = T.FItemID
    WHERE (T.SessionID = @SessionID)
    GROUP BY T.PMFRowID, T.FItemID, I.ItemName
    HAVING SUM(T.InvQty) + ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID
            WHERE R.PMFRowID = T.PMFRowID AND H.IsOT = 1 AND R.MRowID <> @MRowID), 0)
        > ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID
            WHERE R.PMFRowID = T.PMFRowID AND H.IsOT = 0), 0)
GO
CREATE PROCEDURE OM_spProcessingReturnM_OverOF @MRowID nvarchar(50), @SessionID nvarchar(50)
AS
    SELECT T.MItemID AS ItemID, I.ItemName, SUM(T.InvQty) AS InvQtyOT,
        ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedM R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID
            WHERE R.PMMRowID = T.PMMRowID AND R.MItemID = T.MItemID AND H.IsOT = 0), 0) AS InvQtyOF
    FROM PM_tblProductionFinishedMTmp T LEFT JOIN CF_tblItemList I ON I.ItemID = T.MItemID
    WHERE (T.SessionID = @SessionID)
    GROUP BY T.PMMRowID, T.MItemID, I.ItemName
    HAVING SUM(T.InvQty) > ISNULL((SELECT SUM(R.InvQty) FROM PM_tblProductionFinishedM R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID
            WHERE R.PMMRowID = T.PMMRowID AND R.MItemID = T.MItemID AND H.IsOT = 0), 0)
GO
-- Processing orders (OY11, OY13) dated up to @Date2: each product ordered, received less returned (OT) before @Date1, from @Date1 to @Date2, to @Date2, and what is left, into [z<OutputName>_OM_tmpProcessingTrial].
CREATE PROCEDURE OM_rptProcessingTrial @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @ItemID nvarchar(50) = '', @iData tinyint = 0, @iDetail tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_OM_tmpProcessingTrial'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID AS PMID, G.DocumentDate AS PMDate, G.TransID, G.ObjectID, O.ObjectName, F.RowID, '
        + 'F.FItemID AS ItemID, I.ItemName, I.InvUMID, F.FColorID AS ColorID, F.FItemSize AS ItemSize, F.Date1, F.Date2, '
        + 'F.InvQty AS InvQtyPM, ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedF R INNER JOIN '
        + 'PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = F.RowID AND '
        + 'H.DocumentDate < @Date1), 0) AS InvQtyOpen, ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedF R '
        + 'INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = F.RowID AND '
        + 'H.DocumentDate BETWEEN @Date1 AND @Date2), 0) AS InvQtyPF, ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM '
        + 'PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = '
        + 'F.RowID AND H.DocumentDate <= @Date2), 0) AS InvQtyEnd, F.InvQty - ISNULL((SELECT '
        + 'SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID '
        + 'WHERE R.PMFRowID = F.RowID AND H.DocumentDate <= @Date2), 0) AS InvQtyBal INTO [' + @T + '] FROM '
        + 'PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderF F ON F.MRowID = G.MRowID LEFT JOIN CF_tblObjectList '
        + 'O ON O.ObjectID = G.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID WHERE G.TransID = ''OM'' AND '
        + 'G.DocumentDate <= @Date2 AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND (ISNULL(@ItemID, '
        + ''''') = '''' OR F.FItemID LIKE @ItemID) ORDER BY G.DocumentDate, G.DocumentID, F.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @ItemID nvarchar(50), @iData tinyint, @iDetail tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @ItemID = @ItemID, @iData = @iData, @iDetail = @iDetail
END
GO
-- The same at @Date2 alone (OY12): what each processing order line still waits for.
CREATE PROCEDURE OM_rptProcessingEnd @SessionID nvarchar(50) = '', @Date2 datetime = NULL, @ObjectID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @iData tinyint = 0, @iDetail tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_OM_tmpProcessingEnd'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT G.DocumentID AS PMID, G.DocumentDate AS PMDate, G.TransID, G.ObjectID, O.ObjectName, F.RowID, '
        + 'F.FItemID AS ItemID, I.ItemName, I.InvUMID, F.FColorID AS ColorID, F.FItemSize AS ItemSize, F.Date1, F.Date2, '
        + 'F.InvQty AS InvQtyPM, ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedF R INNER JOIN '
        + 'PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = F.RowID AND '
        + 'H.DocumentDate < @Date2), 0) AS InvQtyOpen, ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedF R '
        + 'INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = F.RowID AND '
        + 'H.DocumentDate BETWEEN @Date2 AND @Date2), 0) AS InvQtyPF, ISNULL((SELECT SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM '
        + 'PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID WHERE R.PMFRowID = '
        + 'F.RowID AND H.DocumentDate <= @Date2), 0) AS InvQtyEnd, F.InvQty - ISNULL((SELECT '
        + 'SUM(CASE WHEN H.IsOT = 1 THEN -R.InvQty ELSE R.InvQty END) FROM PM_tblProductionFinishedF R INNER JOIN PM_tblProductionFinished H ON H.MRowID = R.MRowID '
        + 'WHERE R.PMFRowID = F.RowID AND H.DocumentDate <= @Date2), 0) AS InvQtyBal INTO [' + @T + '] FROM '
        + 'PM_tblProductionOrder G INNER JOIN PM_tblProductionOrderF F ON F.MRowID = G.MRowID LEFT JOIN CF_tblObjectList '
        + 'O ON O.ObjectID = G.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = F.FItemID WHERE G.TransID = ''OM'' AND '
        + 'G.DocumentDate <= @Date2 AND (ISNULL(@ObjectID, '''') = '''' OR G.ObjectID LIKE @ObjectID) AND (ISNULL(@ItemID, '
        + ''''') = '''' OR F.FItemID LIKE @ItemID) ORDER BY G.DocumentDate, G.DocumentID, F.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date2 datetime, @ObjectID nvarchar(50), @ItemID nvarchar(50), @iData tinyint, @iDetail tinyint', @SessionID = @SessionID, @Date2 = @Date2, @ObjectID = @ObjectID, @ItemID = @ItemID, @iData = @iData, @iDetail = @iDetail
END
GO
-- The products received from processing (and returned, less) from @Date1 to @Date2, line by line (OY15).
CREATE PROCEDURE OM_rptProcessingDetail @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @ItemID nvarchar(50) = '', @iData tinyint = 0, @iDetail tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_OM_tmpProcessingDetail'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT H.DocumentID, H.DocumentDate, H.TransID, H.ObjectID, O.ObjectName, P.DocumentID AS PMID, R.FItemID AS '
        + 'ItemID, I.ItemName, I.InvUMID, R.FColorID AS ColorID, R.FItemSize AS ItemSize, CASE WHEN H.IsOT = 1 THEN '
        + '-R.InvQty ELSE R.InvQty END AS InvQty, R.InvUnit, R.BaseAmtBefVAT INTO [' + @T + '] FROM PM_tblProductionFinished H '
        + 'INNER JOIN PM_tblProductionFinishedF R ON R.MRowID = H.MRowID INNER JOIN PM_tblProductionOrder P ON P.MRowID '
        + '= R.PMMRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = H.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = '
        + 'R.FItemID WHERE P.TransID = ''OM'' AND H.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@ObjectID, '''') '
        + '= '''' OR H.ObjectID LIKE @ObjectID) AND (ISNULL(@ItemID, '''') = '''' OR R.FItemID LIKE @ItemID) ORDER BY '
        + 'H.DocumentDate, H.DocumentID, R.iRow'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @ItemID nvarchar(50), @iData tinyint, @iDetail tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @ItemID = @ItemID, @iData = @iData, @iDetail = @iDetail
END
GO
-- Materials held by processors (OY51, OY61, OY81): issued to them (OE) less returned (OI) and used in their receipts (OF, less OT), before @Date1, in the period and at @Date2, by object and item.
CREATE PROCEDURE OM_rptObjectStoreTrial @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @ItemID nvarchar(50) = '', @iData tinyint = 0, @iStore nvarchar(10) = '', @iOption tinyint = 0,
    @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_OM_tmpObjectStoreTrial'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT V.ObjectID, O.ObjectName, V.ItemID, I.ItemName, I.InvUMID, SUM(CASE WHEN V.DocumentDate < @Date1 THEN '
        + 'V.InvQtyI - V.InvQtyE ELSE 0 END) AS InvQtyOpen, SUM(CASE WHEN V.DocumentDate >= @Date1 THEN V.InvQtyI ELSE 0 '
        + 'END) AS InvQtyI, SUM(CASE WHEN V.DocumentDate >= @Date1 THEN V.InvQtyE ELSE 0 END) AS InvQtyE, SUM(V.InvQtyI '
        + '- V.InvQtyE) AS InvQtyEnd INTO [' + @T + '] FROM (SELECT G.DocumentDate, G.DocumentID, G.TransID, G.ObjectID, '
        + 'D.ItemID, D.InvQty AS InvQtyI, CONVERT(decimal(28, 4), 0) AS InvQtyE FROM PM_tblProductionMExport G INNER '
        + 'JOIN PM_tblProductionMExportDetail D ON D.MRowID = G.MRowID WHERE G.TransID = ''OE'' UNION ALL SELECT '
        + 'G.DocumentDate, G.DocumentID, G.TransID, G.ObjectID, D.ItemID, 0, D.InvQty FROM PM_tblProductionMImport G '
        + 'INNER JOIN PM_tblProductionMImportDetail D ON D.MRowID = G.MRowID WHERE G.TransID = ''OI'' UNION ALL SELECT '
        + 'G.DocumentDate, G.DocumentID, G.TransID, G.ObjectID, D.MItemID, 0, CASE WHEN G.IsOT = 1 THEN -D.InvQty ELSE '
        + 'D.InvQty END FROM PM_tblProductionFinished G INNER JOIN PM_tblProductionFinishedM D ON D.MRowID = G.MRowID '
        + 'WHERE G.TransID IN (''OF'', ''OT'')) V LEFT JOIN CF_tblObjectList O ON O.ObjectID = V.ObjectID LEFT JOIN '
        + 'CF_tblItemList I ON I.ItemID = V.ItemID WHERE V.DocumentDate <= @Date2 AND (ISNULL(@ObjectID, '''') = '''' OR '
        + 'V.ObjectID LIKE @ObjectID) AND (ISNULL(@ItemID, '''') = '''' OR V.ItemID LIKE @ItemID) GROUP BY V.ObjectID, '
        + 'O.ObjectName, V.ItemID, I.ItemName, I.InvUMID ORDER BY V.ObjectID, V.ItemID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @ItemID nvarchar(50), @iData tinyint, @iStore nvarchar(10), @iOption tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @ItemID = @ItemID, @iData = @iData, @iStore = @iStore, @iOption = @iOption
END
GO
-- The materials each processor holds at @Date (OY52, OY62, OY82).
CREATE PROCEDURE OM_rptObjectStoreEnd @SessionID nvarchar(50) = '', @Date datetime = NULL, @ObjectID nvarchar(50) = '',
    @ItemID nvarchar(50) = '', @iData tinyint = 0, @iStore nvarchar(10) = '', @iOption tinyint = 0, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_OM_tmpObjectStoreEnd'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT V.ObjectID, O.ObjectName, V.ItemID, I.ItemName, I.InvUMID, SUM(V.InvQtyI - V.InvQtyE) AS InvQty INTO [' + @T + '] '
        + 'FROM (SELECT G.DocumentDate, G.DocumentID, G.TransID, G.ObjectID, D.ItemID, D.InvQty AS InvQtyI, '
        + 'CONVERT(decimal(28, 4), 0) AS InvQtyE FROM PM_tblProductionMExport G INNER JOIN PM_tblProductionMExportDetail '
        + 'D ON D.MRowID = G.MRowID WHERE G.TransID = ''OE'' UNION ALL SELECT G.DocumentDate, G.DocumentID, G.TransID, '
        + 'G.ObjectID, D.ItemID, 0, D.InvQty FROM PM_tblProductionMImport G INNER JOIN PM_tblProductionMImportDetail D '
        + 'ON D.MRowID = G.MRowID WHERE G.TransID = ''OI'' UNION ALL SELECT G.DocumentDate, G.DocumentID, G.TransID, '
        + 'G.ObjectID, D.MItemID, 0, CASE WHEN G.IsOT = 1 THEN -D.InvQty ELSE D.InvQty END FROM PM_tblProductionFinished '
        + 'G INNER JOIN PM_tblProductionFinishedM D ON D.MRowID = G.MRowID WHERE G.TransID IN (''OF'', ''OT'')) V LEFT '
        + 'JOIN CF_tblObjectList O ON O.ObjectID = V.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = V.ItemID WHERE '
        + 'V.DocumentDate <= @Date AND (ISNULL(@ObjectID, '''') = '''' OR V.ObjectID LIKE @ObjectID) AND (ISNULL(@ItemID, '
        + ''''') = '''' OR V.ItemID LIKE @ItemID) GROUP BY V.ObjectID, O.ObjectName, V.ItemID, I.ItemName, I.InvUMID HAVING '
        + 'SUM(V.InvQtyI - V.InvQtyE) <> 0 ORDER BY V.ObjectID, V.ItemID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date datetime, @ObjectID nvarchar(50), @ItemID nvarchar(50), @iData tinyint, @iStore nvarchar(10), @iOption tinyint', @SessionID = @SessionID, @Date = @Date, @ObjectID = @ObjectID, @ItemID = @ItemID, @iData = @iData, @iStore = @iStore, @iOption = @iOption
END
GO
-- Each movement of the materials held by processors from @Date1 to @Date2 (OY55, OY65, OY85).
CREATE PROCEDURE OM_rptObjectStoreDetail @SessionID nvarchar(50) = '', @Date1 datetime = NULL, @Date2 datetime = NULL,
    @ObjectID nvarchar(50) = '', @ItemID nvarchar(50) = '', @iData tinyint = 0, @iStore nvarchar(10) = '', @iOption tinyint = 0,
    @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @SQL nvarchar(max)
    SET @T = 'z' + @OutputName + '_OM_tmpObjectStoreDetail'
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    SET @SQL = 'SELECT V.ObjectID, O.ObjectName, V.ItemID, I.ItemName, I.InvUMID, V.DocumentDate, V.DocumentID, V.TransID, '
        + 'V.InvQtyI, V.InvQtyE INTO [' + @T + '] FROM (SELECT G.DocumentDate, G.DocumentID, G.TransID, G.ObjectID, D.ItemID, '
        + 'D.InvQty AS InvQtyI, CONVERT(decimal(28, 4), 0) AS InvQtyE FROM PM_tblProductionMExport G INNER JOIN '
        + 'PM_tblProductionMExportDetail D ON D.MRowID = G.MRowID WHERE G.TransID = ''OE'' UNION ALL SELECT '
        + 'G.DocumentDate, G.DocumentID, G.TransID, G.ObjectID, D.ItemID, 0, D.InvQty FROM PM_tblProductionMImport G '
        + 'INNER JOIN PM_tblProductionMImportDetail D ON D.MRowID = G.MRowID WHERE G.TransID = ''OI'' UNION ALL SELECT '
        + 'G.DocumentDate, G.DocumentID, G.TransID, G.ObjectID, D.MItemID, 0, CASE WHEN G.IsOT = 1 THEN -D.InvQty ELSE '
        + 'D.InvQty END FROM PM_tblProductionFinished G INNER JOIN PM_tblProductionFinishedM D ON D.MRowID = G.MRowID '
        + 'WHERE G.TransID IN (''OF'', ''OT'')) V LEFT JOIN CF_tblObjectList O ON O.ObjectID = V.ObjectID LEFT JOIN '
        + 'CF_tblItemList I ON I.ItemID = V.ItemID WHERE V.DocumentDate BETWEEN @Date1 AND @Date2 AND (ISNULL(@ObjectID, '
        + ''''') = '''' OR V.ObjectID LIKE @ObjectID) AND (ISNULL(@ItemID, '''') = '''' OR V.ItemID LIKE @ItemID) ORDER BY '
        + 'V.ObjectID, V.ItemID, V.DocumentDate, V.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50), @ItemID nvarchar(50), @iData tinyint, @iStore nvarchar(10), @iOption tinyint', @SessionID = @SessionID, @Date1 = @Date1, @Date2 = @Date2, @ObjectID = @ObjectID, @ItemID = @ItemID, @iData = @iData, @iStore = @iStore, @iOption = @iOption
END
GO
-- Posting to the ledger (GJ_frmRePost, GJ_spJournalEntry_Post) of the processing invoices (OV) dated @Date1..@Date2: the
-- VAT of the processed goods received (OF) they bill, to those receipts' VAT and debt accounts. Through GJ_spJournalEntry_Write.
CREATE PROCEDURE OM_spProcessingInvoice_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    SELECT MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, CONVERT(nvarchar(10), 'OM') AS SystemID, CONVERT(nvarchar(50), NULL) AS ProfileID, ObjectID,
        CONVERT(nvarchar(10), NULL) AS OrglID, MemoVN, CONVERT(nvarchar(500), NULL) AS MemoEG, AutomaticText, CONVERT(datetime, NULL) AS DueDate, CONVERT(tinyint, 1) AS iData, iApp, CONVERT(tinyint, 0) AS iStatus, IsLocked, CreatorID
    INTO #H FROM OM_tblProcessingInvoice
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate >= CONVERT(date, @Date1)) AND (DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
    SELECT D.MRowID, D.RowID, F.VATAcctID AS DrAcctID, F.DebtAcctID AS CrAcctID, V.ObjectID, CONVERT(nvarchar(50), NULL) AS DebtID,
        D.BaseAmtVAT AS BaseAmt, D.BaseAmtVAT AS OrglAmt, F.OrglID, F.JobID, F.CostID, F.ACode1ID, F.ACode2ID, F.ACode3ID, F.ACode4ID, F.ACode5ID,
        D.Remarks, D.iRow
    INTO #L FROM OM_tblProcessingInvoice V INNER JOIN OM_tblProcessingInvoiceDetail D ON D.MRowID = V.MRowID
        INNER JOIN PM_tblProductionFinished F ON F.MRowID = D.OFMRowID
    WHERE V.MRowID IN (SELECT MRowID FROM #H)
    EXEC GJ_spJournalEntry_Write
    IF @iPost = 1 EXEC GJ_spJournalEntry_Post @MRowID, @Date1, @Date2, 0
END
GO
-- The finished goods of order @MRowID that the return picker (OM_frmProcessingReturnOM) offers: InvQtyRM is what was
-- received (OF) less what was returned (OT).
CREATE PROCEDURE OM_spProcessingReturnF_Load @MRowID nvarchar(50), @TransID nvarchar(50) = NULL
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, ISNULL(R.Qty, 0) AS InvQtyRM,
        ISNULL(R.Qty, 0) AS InvQtyRQ, CONVERT(bit, 0) AS Selected
    FROM PM_tblProductionOrderF D LEFT JOIN CF_tblItemList I ON I.ItemID = D.FItemID
    LEFT JOIN (SELECT F.PMFRowID, SUM(CASE WHEN H.IsOT = 1 THEN -F.InvQty ELSE F.InvQty END) AS Qty FROM PM_tblProductionFinishedF F
        INNER JOIN PM_tblProductionFinished H ON H.MRowID = F.MRowID GROUP BY F.PMFRowID) R ON R.PMFRowID = D.RowID
    WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
