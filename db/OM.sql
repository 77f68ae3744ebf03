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
