-- GJ: the journal every document posts to; the shell reads it to find a document by its number (F8, AP_spSearch) and to
-- open a document from a message (021 MenuAll.JS_TransOpen); Libs JS_APLibs sums its detail by account.

CREATE TABLE GJ_tblJournalEntry (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NOT NULL,
    DocumentDate datetime NOT NULL,
    TransID nvarchar(50) NOT NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    SystemID nvarchar(10) NULL,
    ProfileID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    AutomaticText nvarchar(50) NULL,
    DueDate datetime NULL,
    iData tinyint NOT NULL DEFAULT 1,
    iApp tinyint NOT NULL DEFAULT 0,
    iStatus tinyint NOT NULL DEFAULT 0,
    IsPosted bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE GJ_tblJournalEntryDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    AccountID nvarchar(50) NOT NULL,
    OffsetID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    Debit decimal(28, 4) NOT NULL DEFAULT 0,
    Credit decimal(28, 4) NOT NULL DEFAULT 0,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0,
    DebtID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglDebit decimal(28, 4) NOT NULL DEFAULT 0,
    OrglCredit decimal(28, 4) NOT NULL DEFAULT 0
)
GO
-- The invoices (VAT) a journal entry records.
CREATE TABLE GJ_tblJournalEntryVAT (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    VATID nvarchar(50) NULL,
    VATAcctID nvarchar(50) NULL,
    InvObjectID nvarchar(50) NULL,
    InvForm nvarchar(50) NULL,
    InvCode nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    InvNo nvarchar(50) NULL,
    InvDate datetime NULL,
    InvName nvarchar(250) NULL,
    InvAddress nvarchar(500) NULL,
    TaxCode nvarchar(50) NULL,
    BaseAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    InvRemarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
-- The entries of the session's branches (GJ_frmJournalEntry); alias G.
CREATE PROCEDURE GJ_spJournalEntry_Find @SessionID nvarchar(50), @Where1 nvarchar(max) = '', @Where2 nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM GJ_tblJournalEntry G' + dbo.AP_fWhere(@Where1, @Where2,
        'G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE GJ_spJournalEntryDetail_Load @MRowID nvarchar(50)
AS
    SELECT * FROM GJ_tblJournalEntryDetail WHERE (MRowID = @MRowID) ORDER BY iRow
GO
CREATE PROCEDURE GJ_spJournalEntryVAT_Load @MRowID nvarchar(50)
AS
    SELECT * FROM GJ_tblJournalEntryVAT WHERE (MRowID = @MRowID) ORDER BY iRow
GO
-- The entries whose number contains @DocumentID (GJ_frmDocumentList).
CREATE PROCEDURE GJ_spDocumentList_Find @DocumentID nvarchar(50), @UserID nvarchar(50)
AS
    SELECT * FROM GJ_tblJournalEntry WHERE (DocumentID LIKE '%' + ISNULL(@DocumentID, '') + '%') ORDER BY DocumentDate, DocumentID
GO
-- Posting the ledger for the entries dated @Date1..@Date2 (MRowID LIKE @MRowID) (006 SVR, 005 GJ_frmRePost, each save):
-- @iPost 1 first posts every module's documents of those dates anew (their XX_sp..._Post), 0 posts the entries as they
-- stand. The entries are marked posted, and the debts follow them: a line on a debt account (IsDebt) with no debt is a
-- debt of its own entry; DM_tblDebtList holds one row a debt entry, with the invoice its document records and its balance
-- from every line naming the debt, amounts as owed (debit less credit; credit less debit on a payable account, 3...).
-- A debt is closed when it is settled, or with the other closed debts of its object and account (DM_spDebtClear_Calc)
-- while these add up to nothing. The purchases' own posting (PI_spPurchasingItem_Post) is run by their screens; the stock
-- vouchers' postings are IV's, run when the stock part has them.
CREATE PROCEDURE GJ_spJournalEntry_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
BEGIN
    DECLARE @Day1 datetime, @Day2 datetime
    SET @MRowID = ISNULL(@MRowID, '%')
    SET @Day1 = CONVERT(date, @Date1)
    SET @Day2 = DATEADD(DAY, 1, CONVERT(date, @Date2))
    IF @iPost = 1
    BEGIN
        EXEC CB_spPRVoucher_Post @MRowID, @Date1, @Date2
        IF OBJECT_ID('IV_spIEInventory_Post') IS NOT NULL EXEC IV_spIEInventory_Post @MRowID, @Date1, @Date2
        IF OBJECT_ID('IV_spTransferItem_Post') IS NOT NULL EXEC IV_spTransferItem_Post @MRowID, @Date1, @Date2
        IF OBJECT_ID('IV_spCombine_Post') IS NOT NULL EXEC IV_spCombine_Post @MRowID, @Date1, @Date2
        EXEC FA_spNewAsset_Post @MRowID, @Date1, @Date2
        EXEC FA_spAdjustment_Post @MRowID, @Date1, @Date2
        EXEC FA_spLiquidation_Post @MRowID, @Date1, @Date2
        EXEC PI_spPurchasingInvoice_Post @MRowID, @Date1, @Date2
        EXEC SI_spSellingItem_Post @MRowID, @Date1, @Date2
        EXEC SI_spSellingInvoice_Post @MRowID, @Date1, @Date2
        EXEC PM_spProductionFinished_Post @MRowID, @Date1, @Date2
        EXEC OM_spProcessingInvoice_Post @MRowID, @Date1, @Date2
    END
    UPDATE GJ_tblJournalEntry SET IsPosted = 1
    WHERE (MRowID LIKE @MRowID) AND (DocumentDate >= @Day1) AND (DocumentDate < @Day2)
    UPDATE GJ_tblJournalEntryDetail SET DebtID = MRowID
    WHERE (ISNULL(DebtID, '') = '') AND AccountID IN (SELECT AccountID FROM CF_tblAccountList WHERE IsDebt = 1)
    DELETE FROM DM_tblDebtList
    WHERE MRowID IN (SELECT MRowID FROM GJ_tblJournalEntry WHERE (MRowID LIKE @MRowID) AND (DocumentDate >= @Day1) AND (DocumentDate < @Day2))
    INSERT INTO DM_tblDebtList (DebtID, MRowID, TransID, DocumentID, DocumentDate, DueDate, BranchID, ObjectID, DebtAcctID, OrglID,
        OrglAmt, BaseAmt, MemoVN, InvNo, InvDate, CreatorID)
    SELECT G.MRowID, G.MRowID, G.TransID, G.DocumentID, G.DocumentDate, ISNULL(G.DueDate, G.DocumentDate), G.BranchID, MIN(D.ObjectID),
        MIN(D.AccountID), MIN(ISNULL(D.OrglID, G.OrglID)), CASE WHEN MIN(D.AccountID) LIKE '3%' THEN -1 ELSE 1 END * SUM(D.OrglDebit - D.OrglCredit),
        CASE WHEN MIN(D.AccountID) LIKE '3%' THEN -1 ELSE 1 END * SUM(D.Debit - D.Credit), G.MemoVN, MIN(I.InvNo), MIN(I.InvDate), G.CreatorID
    FROM GJ_tblJournalEntry G INNER JOIN GJ_tblJournalEntryDetail D ON D.MRowID = G.MRowID AND D.DebtID = G.MRowID
        LEFT JOIN (SELECT MRowID, InvNo, InvDate FROM SI_tblSellingItem UNION ALL SELECT MRowID, InvNo, InvDate FROM SI_tblSellingInvoice
            UNION ALL SELECT MRowID, InvNo, InvDate FROM PI_tblPurchasingItem UNION ALL SELECT MRowID, InvNo, InvDate FROM FA_tblNewAsset
            UNION ALL SELECT MRowID, InvNo, InvDate FROM FA_tblLiquidation UNION ALL SELECT MRowID, InvNo, InvDate FROM PM_tblProductionFinished
            UNION ALL SELECT MRowID, InvNo, InvDate FROM GJ_tblJournalEntryVAT) I ON I.MRowID = G.MRowID AND ISNULL(I.InvNo, '') <> ''
    WHERE (G.MRowID LIKE @MRowID) AND (G.DocumentDate >= @Day1) AND (G.DocumentDate < @Day2)
    GROUP BY G.MRowID, G.TransID, G.DocumentID, G.DocumentDate, G.DueDate, G.BranchID, G.MemoVN, G.CreatorID
    UPDATE DM_tblDebtList SET
        OrglBal = CASE WHEN DebtAcctID LIKE '3%' THEN -1 ELSE 1 END
            * (SELECT SUM(D.OrglDebit - D.OrglCredit) FROM GJ_tblJournalEntryDetail D WHERE D.DebtID = DM_tblDebtList.DebtID),
        BaseBal = CASE WHEN DebtAcctID LIKE '3%' THEN -1 ELSE 1 END
            * (SELECT SUM(D.Debit - D.Credit) FROM GJ_tblJournalEntryDetail D WHERE D.DebtID = DM_tblDebtList.DebtID),
        OrglRate = CASE WHEN OrglAmt = 0 THEN 1 ELSE BaseAmt / OrglAmt END,
        IsHadDRP = CASE WHEN EXISTS (SELECT 1 FROM CB_tblPRRequestDetail R INNER JOIN CB_tblPRRequest M ON M.MRowID = R.MRowID
            WHERE R.DebtID = DM_tblDebtList.DebtID AND M.IsClosed = 0) THEN 1 ELSE 0 END
    WHERE EXISTS (SELECT 1 FROM GJ_tblJournalEntryDetail D WHERE D.DebtID = DM_tblDebtList.DebtID)
    UPDATE DM_tblDebtList SET IsClosed = 1 WHERE BaseBal = 0
    UPDATE DM_tblDebtList SET IsClosed = 0
    WHERE BaseBal <> 0 AND (SELECT SUM(T.BaseBal) FROM DM_tblDebtList T WHERE T.ObjectID = DM_tblDebtList.ObjectID
        AND T.DebtAcctID = DM_tblDebtList.DebtAcctID AND T.IsClosed = 1) <> 0
END
GO
-- The lines of a journal entry being saved, staged under the save's session (GJ_frmJournalEntry.SaveTmp).
CREATE TABLE GJ_tblJournalEntryDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    SRowID nvarchar(50) NULL,
    AccountID nvarchar(50) NULL,
    OffsetID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    DebtID nvarchar(50) NULL,
    Debit decimal(28, 4) NULL,
    Credit decimal(28, 4) NULL,
    JobID nvarchar(50) NULL,
    CostID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE TABLE GJ_tblJournalEntryVATTmp (
    SessionID nvarchar(50) NOT NULL,
    SRowID nvarchar(50) NULL,
    VATID nvarchar(50) NULL,
    VATAcctID nvarchar(50) NULL,
    InvObjectID nvarchar(50) NULL,
    InvForm nvarchar(50) NULL,
    InvCode nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    InvNo nvarchar(50) NULL,
    InvDate datetime NULL,
    InvName nvarchar(250) NULL,
    InvAddress nvarchar(500) NULL,
    TaxCode nvarchar(50) NULL,
    BaseAmtBefVAT decimal(28, 4) NULL,
    BaseAmtVAT decimal(28, 4) NULL,
    InvRemarks nvarchar(500) NULL,
    iRow int NULL
)
GO
CREATE PROCEDURE GJ_spJournalEntryDetailTmp_Save @SRowID nvarchar(50), @AccountID nvarchar(50), @OffsetID nvarchar(50), @ObjectID nvarchar(50),
    @Debit decimal(28, 4), @Credit decimal(28, 4), @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50),
    @ACode3ID nvarchar(50), @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50),
    @DebtID nvarchar(50) = NULL
AS
    INSERT INTO GJ_tblJournalEntryDetailTmp (SessionID, SRowID, AccountID, OffsetID, ObjectID, DebtID, Debit, Credit, JobID, CostID, ACode1ID,
        ACode2ID, ACode3ID, ACode4ID, ACode5ID, Remarks, iRow)
    VALUES (@SessionID, @SRowID, @AccountID, @OffsetID, @ObjectID, @DebtID, @Debit, @Credit, @JobID, @CostID, @ACode1ID, @ACode2ID,
        @ACode3ID, @ACode4ID, @ACode5ID, @Remarks, @iRow)
GO
CREATE PROCEDURE GJ_spJournalEntryVATTmp_Save @SRowID nvarchar(50), @VATID nvarchar(50), @VATAcctID nvarchar(50), @InvObjectID nvarchar(50),
    @InvForm nvarchar(50), @InvCode nvarchar(50), @InvSeri nvarchar(50), @InvNo nvarchar(50), @InvDate datetime, @InvName nvarchar(250),
    @InvAddress nvarchar(500), @TaxCode nvarchar(50), @BaseAmtBefVAT decimal(28, 4), @BaseAmtVAT decimal(28, 4), @InvRemarks nvarchar(500),
    @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO GJ_tblJournalEntryVATTmp (SessionID, SRowID, VATID, VATAcctID, InvObjectID, InvForm, InvCode, InvSeri, InvNo, InvDate, InvName,
        InvAddress, TaxCode, BaseAmtBefVAT, BaseAmtVAT, InvRemarks, iRow)
    VALUES (@SessionID, @SRowID, @VATID, @VATAcctID, @InvObjectID, @InvForm, @InvCode, @InvSeri, @InvNo, @InvDate, @InvName, @InvAddress,
        @TaxCode, @BaseAmtBefVAT, @BaseAmtVAT, @InvRemarks, @iRow)
GO
-- Saves the entry (insert or update) with the lines and invoices staged under @SessionID, then posts it.
CREATE PROCEDURE GJ_spJournalEntry_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @ObjectID nvarchar(50), @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50),
    @SystemID nvarchar(10), @iData tinyint, @iApp tinyint, @iStatus tinyint, @AutomaticText nvarchar(50), @CreatorID nvarchar(50),
    @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7), @BaseID nvarchar(10)
    SELECT @PeriodID = PeriodID FROM AP_tblPeriodList WHERE (@DocumentDate >= Date1) AND (@DocumentDate < DATEADD(DAY, 1, Date2))
    SELECT @BaseID = BaseID FROM AP_tblSetup WHERE IsActive = 1
    IF EXISTS (SELECT 1 FROM GJ_tblJournalEntry WHERE MRowID = @MRowID)
        UPDATE GJ_tblJournalEntry SET StampID = CONVERT(nvarchar(50), NEWID()), DocumentID = @DocumentID, DocumentDate = @DocumentDate,
            TransID = @TransID, PeriodID = @PeriodID, BranchID = @BranchID, SystemID = @SystemID, ProfileID = @ProfileID, ObjectID = @ObjectID,
            OrglID = @BaseID, MemoVN = @MemoVN, MemoEG = @MemoEG, iData = @iData, iApp = @iApp, iStatus = @iStatus
        WHERE MRowID = @MRowID
    ELSE
        INSERT INTO GJ_tblJournalEntry (MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, SystemID, ProfileID, ObjectID,
            OrglID, MemoVN, MemoEG, AutomaticText, iData, iApp, iStatus, CreatorID)
        VALUES (@MRowID, CONVERT(nvarchar(50), NEWID()), @DocumentID, @DocumentDate, @TransID, @PeriodID, @BranchID, @SystemID, @ProfileID,
            @ObjectID, @BaseID, @MemoVN, @MemoEG, @AutomaticText, @iData, @iApp, @iStatus, @CreatorID)
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, ObjectID, DebtID, Debit, Credit, JobID, CostID, ACode1ID, ACode2ID,
        ACode3ID, ACode4ID, ACode5ID, MemoVN, Remarks, iRow, OrglID, OrglDebit, OrglCredit)
    SELECT CASE WHEN ISNULL(SRowID, '') = '' THEN CONVERT(nvarchar(50), NEWID()) ELSE SRowID END, @MRowID, AccountID, OffsetID, ObjectID,
        DebtID, ISNULL(Debit, 0), ISNULL(Credit, 0), JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, @MemoVN, Remarks, iRow,
        @BaseID, ISNULL(Debit, 0), ISNULL(Credit, 0)
    FROM GJ_tblJournalEntryDetailTmp WHERE (SessionID = @SessionID) AND (ISNULL(AccountID, '') <> '')
    DELETE FROM GJ_tblJournalEntryVAT WHERE MRowID = @MRowID
    INSERT INTO GJ_tblJournalEntryVAT (RowID, MRowID, VATID, VATAcctID, InvObjectID, InvForm, InvCode, InvSeri, InvNo, InvDate, InvName,
        InvAddress, TaxCode, BaseAmtBefVAT, BaseAmtVAT, InvRemarks, iRow)
    SELECT CASE WHEN ISNULL(SRowID, '') = '' THEN CONVERT(nvarchar(50), NEWID()) ELSE SRowID END, @MRowID, VATID, VATAcctID, InvObjectID,
        InvForm, InvCode, InvSeri, InvNo, InvDate, InvName, InvAddress, TaxCode, ISNULL(BaseAmtBefVAT, 0), ISNULL(BaseAmtVAT, 0), InvRemarks, iRow
    FROM GJ_tblJournalEntryVATTmp WHERE (SessionID = @SessionID) AND (ISNULL(VATID, '') <> '' OR ISNULL(BaseAmtBefVAT, 0) <> 0)
    DELETE FROM GJ_tblJournalEntryDetailTmp WHERE SessionID = @SessionID
    DELETE FROM GJ_tblJournalEntryVATTmp WHERE SessionID = @SessionID
    EXEC GJ_spJournalEntry_Post @MRowID, @DocumentDate, @DocumentDate, 0
END
GO
CREATE PROCEDURE GJ_spJournalEntry_Del @MRowID nvarchar(50)
AS
BEGIN
    DECLARE @Date datetime
    SELECT @Date = DocumentDate FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntryVAT WHERE MRowID = @MRowID
    DELETE FROM GJ_tblJournalEntry WHERE MRowID = @MRowID
    DELETE FROM DM_tblDebtList WHERE MRowID = @MRowID
    EXEC GJ_spJournalEntry_Post @MRowID, @Date, @Date, 0
END
GO
-- The ledger lines of the session's branches (AP_tblSessionList, CFID BranchID) dated @Date1..@Date2 in the data book
-- @iData of a report (JS_iData: 1 one book, all entries; 2 the financial book, entries of iData 1 or 2; 0 the management
-- book, entries of iData 0 or 2). Every report of GJ, CB, DM and TX reads the ledger through it.
CREATE FUNCTION GJ_ftLedger (@SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint)
RETURNS TABLE
AS
RETURN (
    SELECT G.MRowID, G.DocumentID, G.DocumentDate, G.TransID, G.PeriodID, G.BranchID, G.SystemID, G.ObjectID AS MObjectID, G.MemoVN,
        G.DueDate, G.iData, D.RowID, D.AccountID, D.OffsetID, D.ObjectID, D.DebtID, D.Debit, D.Credit, D.OrglID, D.OrglDebit, D.OrglCredit,
        D.JobID, D.CostID, D.ACode1ID, D.ACode2ID, D.ACode3ID, D.ACode4ID, D.ACode5ID, D.Remarks, D.iRow
    FROM GJ_tblJournalEntry G INNER JOIN GJ_tblJournalEntryDetail D ON D.MRowID = G.MRowID
    WHERE (G.DocumentDate >= CONVERT(date, @Date1)) AND (G.DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2)))
        AND G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND (@iData = 1 OR G.iData = 2 OR G.iData = @iData / 2)
)
GO
-- A report's result: the caller's #R, or the table @Source names, becomes the scratch table z<OutputName><Name> that its
-- screen reads.
CREATE PROCEDURE GJ_spReportOut @OutputName nvarchar(100), @Name nvarchar(200), @Source nvarchar(50) = '#R'
AS
BEGIN
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + @Name
    IF OBJECT_ID(@T) IS NOT NULL EXEC ('DROP TABLE [' + @T + ']')
    EXEC ('SELECT * INTO [' + @T + '] FROM ' + @Source)
END
GO
-- Writes the entries of the documents a module posts (XX_sp..._Post): the caller's #H holds their headers (the columns of
-- GJ_tblJournalEntry it names), #L their lines as pairs, each debiting DrAcctID and crediting CrAcctID with BaseAmt (OrglAmt
-- in OrglID); DebtID goes to the leg on a debt account. The documents' earlier entries are replaced.
CREATE PROCEDURE GJ_spJournalEntry_Write
AS
BEGIN
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT MRowID FROM #H)
    DELETE FROM GJ_tblJournalEntry WHERE MRowID IN (SELECT MRowID FROM #H)
    INSERT INTO GJ_tblJournalEntry (MRowID, StampID, DocumentID, DocumentDate, TransID, PeriodID, BranchID, SystemID, ProfileID, ObjectID,
        OrglID, MemoVN, MemoEG, AutomaticText, DueDate, iData, iApp, iStatus, IsLocked, CreatorID)
    SELECT MRowID, ISNULL(StampID, CONVERT(nvarchar(50), NEWID())), ISNULL(DocumentID, ''), DocumentDate, TransID, PeriodID, BranchID, SystemID,
        ProfileID, ObjectID, OrglID, MemoVN, MemoEG, AutomaticText, DueDate, ISNULL(iData, 1), ISNULL(iApp, 0), ISNULL(iStatus, 0),
        ISNULL(IsLocked, 0), CreatorID
    FROM #H
    INSERT INTO GJ_tblJournalEntryDetail (RowID, MRowID, AccountID, OffsetID, ObjectID, DebtID, Debit, Credit, OrglID, OrglDebit, OrglCredit,
        JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID, Remarks, iRow)
    SELECT L.RowID + '.D', L.MRowID, L.DrAcctID, L.CrAcctID, L.ObjectID,
        CASE WHEN EXISTS (SELECT 1 FROM CF_tblAccountList A WHERE A.AccountID = L.DrAcctID AND A.IsDebt = 1) THEN L.DebtID ELSE NULL END,
        L.BaseAmt, 0, L.OrglID, L.OrglAmt, 0, L.JobID, L.CostID, L.ACode1ID, L.ACode2ID, L.ACode3ID, L.ACode4ID, L.ACode5ID, L.Remarks,
        ISNULL(L.iRow, 0) * 2 - 1
    FROM #L L WHERE (L.BaseAmt <> 0 OR L.OrglAmt <> 0) AND ISNULL(L.DrAcctID, '') <> ''
    UNION ALL
    SELECT L.RowID + '.C', L.MRowID, L.CrAcctID, L.DrAcctID, L.ObjectID,
        CASE WHEN EXISTS (SELECT 1 FROM CF_tblAccountList A WHERE A.AccountID = L.CrAcctID AND A.IsDebt = 1) THEN L.DebtID ELSE NULL END,
        0, L.BaseAmt, L.OrglID, 0, L.OrglAmt, L.JobID, L.CostID, L.ACode1ID, L.ACode2ID, L.ACode3ID, L.ACode4ID, L.ACode5ID, L.Remarks,
        ISNULL(L.iRow, 0) * 2
    FROM #L L WHERE (L.BaseAmt <> 0 OR L.OrglAmt <> 0) AND ISNULL(L.CrAcctID, '') <> ''
END
GO
-- GJY11: each account of the session's picks (CFID AccountID) with its balance at @Date1, its debits and credits to @Date2
-- and its balance then, each balance on its side.
CREATE PROCEDURE GJ_rptAccountTrial @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.AccountID, SUM(CASE WHEN L.DocumentDate < CONVERT(date, @Date1) THEN L.Debit - L.Credit ELSE 0 END) AS OpenBal,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Debit ELSE 0 END) AS Debit,
        SUM(CASE WHEN L.DocumentDate >= CONVERT(date, @Date1) THEN L.Credit ELSE 0 END) AS Credit
    INTO #T FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', @Date2, @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
    GROUP BY L.AccountID
    SELECT T.AccountID, A.AccountName, CASE WHEN T.OpenBal > 0 THEN T.OpenBal ELSE 0 END AS OpenDebit,
        CASE WHEN T.OpenBal < 0 THEN -T.OpenBal ELSE 0 END AS OpenCredit, T.Debit, T.Credit,
        CASE WHEN T.OpenBal + T.Debit - T.Credit > 0 THEN T.OpenBal + T.Debit - T.Credit ELSE 0 END AS CloseDebit,
        CASE WHEN T.OpenBal + T.Debit - T.Credit < 0 THEN T.Credit - T.Debit - T.OpenBal ELSE 0 END AS CloseCredit
    INTO #R FROM #T T LEFT JOIN CF_tblAccountList A ON A.AccountID = T.AccountID
    ORDER BY T.AccountID
    EXEC GJ_spReportOut @OutputName, '_GJ_tmpAccountTrial'
END
GO
-- GJY15: each picked account period by period: balance at the period's start, its debits and credits, balance at its end.
CREATE PROCEDURE GJ_rptAccountSum @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.AccountID, ISNULL(L.PeriodID, '') AS PeriodID, SUM(L.Debit) AS Debit, SUM(L.Credit) AS Credit
    INTO #P FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
    GROUP BY L.AccountID, L.PeriodID
    SELECT L.AccountID, SUM(L.Debit - L.Credit) AS OpenBal INTO #O
    FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', DATEADD(DAY, -1, @Date1), @iData) L
    WHERE L.AccountID IN (SELECT AccountID FROM #P)
    GROUP BY L.AccountID
    SELECT P.AccountID, A.AccountName, P.PeriodID,
        ISNULL(O.OpenBal, 0) + ISNULL((SELECT SUM(Q.Debit - Q.Credit) FROM #P Q WHERE Q.AccountID = P.AccountID AND Q.PeriodID < P.PeriodID), 0) AS OpenBal,
        P.Debit, P.Credit,
        ISNULL(O.OpenBal, 0) + ISNULL((SELECT SUM(Q.Debit - Q.Credit) FROM #P Q WHERE Q.AccountID = P.AccountID AND Q.PeriodID <= P.PeriodID), 0) AS CloseBal
    INTO #R FROM #P P LEFT JOIN #O O ON O.AccountID = P.AccountID LEFT JOIN CF_tblAccountList A ON A.AccountID = P.AccountID
    ORDER BY P.AccountID, P.PeriodID
    EXEC GJ_spReportOut @OutputName, '_GJ_tmpAccountSum'
END
GO
-- GJY14 (and the drill-down from an account, GJ_ContextMenu, TX_ContextMenu): the ledger of each picked account, its balance
-- at @Date1 (OpenBal) and the running balance; @iOption 2 one row a line with its offset account, else one row a document.
CREATE PROCEDURE GJ_rptAccountLedger @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @iOption tinyint,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.AccountID, SUM(L.Debit - L.Credit) AS OpenBal INTO #O
    FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', DATEADD(DAY, -1, @Date1), @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
    GROUP BY L.AccountID
    SELECT L.AccountID, L.MRowID, L.DocumentDate, L.DocumentID, L.TransID, L.MemoVN,
        CASE WHEN @iOption = 2 THEN L.OffsetID ELSE NULL END AS OffsetID, CASE WHEN @iOption = 2 THEN L.RowID ELSE L.MRowID END AS RowKey,
        SUM(L.Debit) AS Debit, SUM(L.Credit) AS Credit
    INTO #D FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
    GROUP BY L.AccountID, L.MRowID, L.DocumentDate, L.DocumentID, L.TransID, L.MemoVN, CASE WHEN @iOption = 2 THEN L.OffsetID ELSE NULL END,
        CASE WHEN @iOption = 2 THEN L.RowID ELSE L.MRowID END
    INSERT INTO #O SELECT DISTINCT AccountID, 0 FROM #D WHERE AccountID NOT IN (SELECT AccountID FROM #O)
    SELECT O.AccountID, A.AccountName, O.OpenBal, D.MRowID, D.DocumentDate, D.DocumentID, D.TransID, D.MemoVN, D.OffsetID,
        ISNULL(D.Debit, 0) AS Debit, ISNULL(D.Credit, 0) AS Credit,
        O.OpenBal + ISNULL(SUM(D.Debit - D.Credit) OVER (PARTITION BY O.AccountID ORDER BY D.DocumentDate, D.DocumentID, D.RowKey), 0) AS Balance
    INTO #R FROM #O O LEFT JOIN #D D ON D.AccountID = O.AccountID LEFT JOIN CF_tblAccountList A ON A.AccountID = O.AccountID
    ORDER BY O.AccountID, D.DocumentDate, D.DocumentID, D.RowKey
    EXEC GJ_spReportOut @OutputName, '_GJ_tmpAccountLedger'
END
GO
-- GJY16: the debits and credits of each picked account (CFID AccountID) against each picked offset account (CFID AcctID).
CREATE PROCEDURE GJ_rptAccountOffset @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.AccountID, A.AccountName, L.OffsetID, B.AccountName AS OffsetName, SUM(L.Debit) AS Debit, SUM(L.Credit) AS Credit
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L
        LEFT JOIN CF_tblAccountList A ON A.AccountID = L.AccountID LEFT JOIN CF_tblAccountList B ON B.AccountID = L.OffsetID
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND L.OffsetID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AcctID')
    GROUP BY L.AccountID, A.AccountName, L.OffsetID, B.AccountName
    ORDER BY L.AccountID, L.OffsetID
    EXEC GJ_spReportOut @OutputName, '_GJ_tmpAccountOffset'
END
GO
-- GJY17: the general journal of the picked kinds of documents (CFID TransID): @iOption 1 one row a line (account, debit,
-- credit), 2 one row a debit line with the account it is offset against.
CREATE PROCEDURE GJ_rptJournalLedger @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @iOption tinyint,
    @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.TransID, L.MRowID, L.MemoVN, L.AccountID,
        CASE WHEN @iOption = 2 THEN L.OffsetID ELSE NULL END AS OffsetID, L.ObjectID, L.Debit,
        CASE WHEN @iOption = 2 THEN L.Debit ELSE L.Credit END AS Credit, L.iRow
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L
    WHERE L.TransID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'TransID')
        AND (@iOption <> 2 OR L.Debit <> 0)
    ORDER BY L.DocumentDate, L.DocumentID, L.iRow
    EXEC GJ_spReportOut @OutputName, '_GJ_tmpJournalLedger'
END
GO
-- GJY51: the lines of the picked accounts with a job like @JobID and a cost like @CostID ('%': all).
CREATE PROCEDURE GJ_rptCostDetail @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @JobID nvarchar(50), @CostID nvarchar(50),
    @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.DocumentDate, L.DocumentID, L.TransID, L.MRowID, L.MemoVN, L.AccountID, L.OffsetID, L.JobID, J.JobName, L.CostID, C.CostName,
        L.Debit, L.Credit, L.Debit - L.Credit AS Amount
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L
        LEFT JOIN CF_tblJobList J ON J.JobID = L.JobID LEFT JOIN CF_tblCostList C ON C.CostID = L.CostID
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.JobID, '') LIKE ISNULL(NULLIF(@JobID, ''), '%') AND ISNULL(L.CostID, '') LIKE ISNULL(NULLIF(@CostID, ''), '%')
    ORDER BY L.DocumentDate, L.DocumentID, L.iRow
    EXEC GJ_spReportOut @OutputName, '_GJ_tmpCostDetail'
END
GO
-- GJY52: the same lines summed by job, cost and account.
CREATE PROCEDURE GJ_rptCostSum @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @JobID nvarchar(50), @CostID nvarchar(50),
    @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT ISNULL(L.JobID, '') AS JobID, MAX(J.JobName) AS JobName, ISNULL(L.CostID, '') AS CostID, MAX(C.CostName) AS CostName, L.AccountID,
        SUM(L.Debit) AS Debit, SUM(L.Credit) AS Credit, SUM(L.Debit - L.Credit) AS Amount
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L
        LEFT JOIN CF_tblJobList J ON J.JobID = L.JobID LEFT JOIN CF_tblCostList C ON C.CostID = L.CostID
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.JobID, '') LIKE ISNULL(NULLIF(@JobID, ''), '%') AND ISNULL(L.CostID, '') LIKE ISNULL(NULLIF(@CostID, ''), '%')
    GROUP BY ISNULL(L.JobID, ''), ISNULL(L.CostID, ''), L.AccountID
    ORDER BY 1, 3, 5
    EXEC GJ_spReportOut @OutputName, '_GJ_tmpCostSum'
END
GO
-- GJY59: the cost of each job and cost code period by period, with its share of the whole (Percent).
CREATE PROCEDURE GJ_rptCostAnalysis @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @JobID nvarchar(50), @CostID nvarchar(50),
    @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Total decimal(28, 4)
    SELECT ISNULL(L.JobID, '') AS JobID, ISNULL(L.CostID, '') AS CostID, ISNULL(L.PeriodID, '') AS PeriodID, SUM(L.Debit - L.Credit) AS Amount
    INTO #T FROM dbo.GJ_ftLedger(@SessionID, @Date1, @Date2, @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
        AND ISNULL(L.JobID, '') LIKE ISNULL(NULLIF(@JobID, ''), '%') AND ISNULL(L.CostID, '') LIKE ISNULL(NULLIF(@CostID, ''), '%')
    GROUP BY ISNULL(L.JobID, ''), ISNULL(L.CostID, ''), ISNULL(L.PeriodID, '')
    SELECT @Total = SUM(Amount) FROM #T
    SELECT T.JobID, J.JobName, T.CostID, C.CostName, T.PeriodID, T.Amount,
        CONVERT(decimal(28, 4), CASE WHEN ISNULL(@Total, 0) = 0 THEN 0 ELSE T.Amount * 100 / @Total END) AS [Percent]
    INTO #R FROM #T T LEFT JOIN CF_tblJobList J ON J.JobID = T.JobID LEFT JOIN CF_tblCostList C ON C.CostID = T.CostID
    ORDER BY T.JobID, T.CostID, T.PeriodID
    EXEC GJ_spReportOut @OutputName, '_GJ_tmpCostAnalysis'
END
GO
-- The lines of the financial statements (ReportID BS balance sheet, PL income statement, CF cash flow): a line adds up its
-- accounts (GJ_tblFinancialAcct) and its child lines (ParentID), each child counted with its sign iSign (1 or -1).
CREATE TABLE GJ_tblFinancialLine (
    ReportID nvarchar(10) NOT NULL,
    LineID nvarchar(10) NOT NULL,
    LineName nvarchar(250) NOT NULL,
    ParentID nvarchar(10) NULL,
    iSign int NOT NULL DEFAULT 1,
    iOrder int NOT NULL DEFAULT 0
)
GO
-- The accounts of a line by the start of their number (AcctID): iBal 1 counts their debits less credits, 2 their credits
-- less debits; on the balance sheet a debt account (IsDebt) counts object by object, the debit balances on iBal 1, the
-- credit balances on iBal 2. For CF, AcctID is the start of the account a cash line is offset against, iBal 1 a receipt, 2 a payment,
-- and the longest matching start wins.
CREATE TABLE GJ_tblFinancialAcct (
    ReportID nvarchar(10) NOT NULL,
    LineID nvarchar(10) NOT NULL,
    AcctID nvarchar(50) NOT NULL,
    iBal tinyint NOT NULL DEFAULT 1
)
GO
INSERT INTO GJ_tblFinancialLine (ReportID, LineID, LineName, ParentID, iSign, iOrder) VALUES
    ('BS', '100', N'A. Tài sản ngắn hạn', '270', 1, 10), ('BS', '110', N'I. Tiền và các khoản tương đương tiền', '100', 1, 20),
    ('BS', '120', N'II. Đầu tư tài chính ngắn hạn', '100', 1, 30), ('BS', '130', N'III. Các khoản phải thu ngắn hạn', '100', 1, 40),
    ('BS', '140', N'IV. Hàng tồn kho', '100', 1, 50), ('BS', '150', N'V. Tài sản ngắn hạn khác', '100', 1, 60),
    ('BS', '200', N'B. Tài sản dài hạn', '270', 1, 70), ('BS', '220', N'I. Tài sản cố định', '200', 1, 80),
    ('BS', '240', N'II. Tài sản dở dang dài hạn', '200', 1, 90), ('BS', '250', N'III. Đầu tư tài chính dài hạn', '200', 1, 100),
    ('BS', '260', N'IV. Tài sản dài hạn khác', '200', 1, 110), ('BS', '270', N'Tổng cộng tài sản', NULL, 1, 120),
    ('BS', '300', N'C. Nợ phải trả', '440', 1, 130), ('BS', '310', N'I. Nợ ngắn hạn', '300', 1, 140),
    ('BS', '330', N'II. Nợ dài hạn', '300', 1, 150), ('BS', '400', N'D. Vốn chủ sở hữu', '440', 1, 160),
    ('BS', '411', N'1. Vốn góp của chủ sở hữu', '400', 1, 170), ('BS', '418', N'2. Các quỹ và vốn khác', '400', 1, 180),
    ('BS', '421', N'3. Lợi nhuận sau thuế chưa phân phối', '400', 1, 190), ('BS', '440', N'Tổng cộng nguồn vốn', NULL, 1, 200),
    ('PL', '01', N'1. Doanh thu bán hàng và cung cấp dịch vụ', '10', 1, 10), ('PL', '02', N'2. Các khoản giảm trừ doanh thu', '10', -1, 20),
    ('PL', '10', N'3. Doanh thu thuần', '20', 1, 30), ('PL', '11', N'4. Giá vốn hàng bán', '20', -1, 40),
    ('PL', '20', N'5. Lợi nhuận gộp', '30', 1, 50), ('PL', '21', N'6. Doanh thu hoạt động tài chính', '30', 1, 60),
    ('PL', '22', N'7. Chi phí tài chính', '30', -1, 70), ('PL', '25', N'8. Chi phí bán hàng', '30', -1, 80),
    ('PL', '26', N'9. Chi phí quản lý doanh nghiệp', '30', -1, 90), ('PL', '30', N'10. Lợi nhuận thuần từ hoạt động kinh doanh', '50', 1, 100),
    ('PL', '31', N'11. Thu nhập khác', '40', 1, 110), ('PL', '32', N'12. Chi phí khác', '40', -1, 120),
    ('PL', '40', N'13. Lợi nhuận khác', '50', 1, 130), ('PL', '50', N'14. Tổng lợi nhuận kế toán trước thuế', '60', 1, 140),
    ('PL', '51', N'15. Chi phí thuế thu nhập doanh nghiệp', '60', -1, 150), ('PL', '60', N'16. Lợi nhuận sau thuế', NULL, 1, 160),
    ('CF', '01', N'1. Tiền thu từ bán hàng, cung cấp dịch vụ', '20', 1, 10), ('CF', '02', N'2. Tiền chi trả cho người cung cấp', '20', -1, 20),
    ('CF', '03', N'3. Tiền chi trả cho người lao động', '20', -1, 30), ('CF', '05', N'4. Thuế đã nộp', '20', -1, 40),
    ('CF', '06', N'5. Tiền thu khác từ hoạt động kinh doanh', '20', 1, 50), ('CF', '07', N'6. Tiền chi khác cho hoạt động kinh doanh', '20', -1, 60),
    ('CF', '20', N'Lưu chuyển tiền thuần từ hoạt động kinh doanh', '50', 1, 70), ('CF', '21', N'1. Tiền chi mua sắm tài sản dài hạn', '30', -1, 80),
    ('CF', '22', N'2. Tiền thu thanh lý tài sản dài hạn', '30', 1, 90), ('CF', '30', N'Lưu chuyển tiền thuần từ hoạt động đầu tư', '50', 1, 100),
    ('CF', '31', N'1. Tiền thu từ vốn góp và đi vay', '40', 1, 110), ('CF', '34', N'2. Tiền trả nợ vay và chia lợi nhuận', '40', -1, 120),
    ('CF', '40', N'Lưu chuyển tiền thuần từ hoạt động tài chính', '50', 1, 130), ('CF', '50', N'Lưu chuyển tiền thuần trong kỳ', '70', 1, 140),
    ('CF', '60', N'Tiền và tương đương tiền đầu kỳ', '70', 1, 150), ('CF', '70', N'Tiền và tương đương tiền cuối kỳ', NULL, 1, 160)
GO
INSERT INTO GJ_tblFinancialAcct (ReportID, LineID, AcctID, iBal) VALUES
    ('BS', '110', '111', 1), ('BS', '110', '112', 1), ('BS', '110', '113', 1), ('BS', '120', '121', 1), ('BS', '120', '128', 1),
    ('BS', '130', '131', 1), ('BS', '130', '136', 1), ('BS', '130', '138', 1), ('BS', '130', '141', 1), ('BS', '130', '331', 1),
    ('BS', '140', '15', 1), ('BS', '150', '133', 1), ('BS', '150', '242', 1), ('BS', '220', '21', 1), ('BS', '240', '241', 1),
    ('BS', '250', '22', 1), ('BS', '260', '244', 1), ('BS', '310', '33', 2), ('BS', '310', '131', 2), ('BS', '310', '34', 2),
    ('BS', '330', '35', 2), ('BS', '411', '411', 2), ('BS', '418', '412', 2), ('BS', '418', '413', 2), ('BS', '418', '414', 2),
    ('BS', '418', '418', 2), ('BS', '418', '419', 2), ('BS', '421', '421', 2), ('BS', '421', '5', 2), ('BS', '421', '6', 2),
    ('BS', '421', '7', 2), ('BS', '421', '8', 2), ('BS', '421', '9', 2),
    ('PL', '01', '511', 2), ('PL', '02', '521', 1), ('PL', '11', '632', 1), ('PL', '21', '515', 2), ('PL', '22', '635', 1),
    ('PL', '25', '641', 1), ('PL', '26', '642', 1), ('PL', '31', '711', 2), ('PL', '32', '811', 1), ('PL', '51', '821', 1),
    ('CF', '01', '511', 1), ('CF', '01', '131', 1), ('CF', '01', '3331', 1), ('CF', '02', '331', 2), ('CF', '02', '15', 2),
    ('CF', '02', '133', 2), ('CF', '03', '334', 2), ('CF', '05', '333', 2), ('CF', '06', '', 1), ('CF', '07', '', 2),
    ('CF', '21', '21', 2), ('CF', '21', '241', 2), ('CF', '22', '711', 1), ('CF', '31', '411', 1), ('CF', '31', '341', 1),
    ('CF', '34', '341', 2), ('CF', '34', '421', 2)
GO
-- A statement from the caller's #V (LineID, Amount1, Amount2: the values of the lines counted from accounts): each line
-- of @ReportID adds up its child lines, and the statement becomes the scratch table z<OutputName><Name>.
CREATE PROCEDURE GJ_spFinancialReport @ReportID nvarchar(10), @OutputName nvarchar(100), @Name nvarchar(200)
AS
BEGIN
    DECLARE @i int
    SELECT F.LineID, F.LineName, F.ParentID, F.iSign, F.iOrder, ISNULL(V.Amount1, 0) AS Amount1, ISNULL(V.Amount2, 0) AS Amount2,
        CASE WHEN EXISTS (SELECT 1 FROM GJ_tblFinancialLine C WHERE C.ReportID = F.ReportID AND C.ParentID = F.LineID) THEN 0 ELSE 1 END AS IsLeaf
    INTO #F FROM GJ_tblFinancialLine F LEFT JOIN #V V ON V.LineID = F.LineID
    WHERE F.ReportID = @ReportID
    SET @i = 0
    WHILE @i < 6
    BEGIN
        UPDATE #F SET Amount1 = ISNULL((SELECT SUM(C.iSign * C.Amount1) FROM #F C WHERE C.ParentID = #F.LineID), 0),
            Amount2 = ISNULL((SELECT SUM(C.iSign * C.Amount2) FROM #F C WHERE C.ParentID = #F.LineID), 0)
        WHERE IsLeaf = 0
        SET @i = @i + 1
    END
    SELECT LineID, LineName, Amount1, Amount2, iOrder INTO #R FROM #F ORDER BY iOrder
    EXEC GJ_spReportOut @OutputName, @Name
END
GO
-- GJYBS: the balance sheet at @Date1 (Amount1, the day before the period) and at @Date2 (Amount2).
CREATE PROCEDURE GJ_rptFinancialReportBS15 @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT L.AccountID, CASE WHEN A.IsDebt = 1 THEN ISNULL(L.ObjectID, '') ELSE '' END AS ObjectID, MAX(CONVERT(int, A.IsDebt)) AS IsDebt,
        SUM(CASE WHEN L.DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date1)) THEN L.Debit - L.Credit ELSE 0 END) AS Bal1,
        SUM(L.Debit - L.Credit) AS Bal2
    INTO #B FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', @Date2, @iData) L LEFT JOIN CF_tblAccountList A ON A.AccountID = L.AccountID
    GROUP BY L.AccountID, CASE WHEN A.IsDebt = 1 THEN ISNULL(L.ObjectID, '') ELSE '' END
    SELECT F.LineID,
        SUM(CASE WHEN B.IsDebt = 1 THEN CASE WHEN (F.iBal = 1 AND B.Bal1 > 0) OR (F.iBal = 2 AND B.Bal1 < 0) THEN ABS(B.Bal1) ELSE 0 END
            WHEN F.iBal = 1 THEN B.Bal1 ELSE -B.Bal1 END) AS Amount1,
        SUM(CASE WHEN B.IsDebt = 1 THEN CASE WHEN (F.iBal = 1 AND B.Bal2 > 0) OR (F.iBal = 2 AND B.Bal2 < 0) THEN ABS(B.Bal2) ELSE 0 END
            WHEN F.iBal = 1 THEN B.Bal2 ELSE -B.Bal2 END) AS Amount2
    INTO #V FROM GJ_tblFinancialAcct F INNER JOIN #B B ON B.AccountID LIKE F.AcctID + '%'
    WHERE F.ReportID = 'BS'
    GROUP BY F.LineID
    EXEC GJ_spFinancialReport 'BS', @OutputName, '_GJ_tmpFinancialReportBS15'
END
GO
-- GJYPL: the income statement of the periods @PeriodID1..@PeriodID2 (Amount2) and of their year to @PeriodID2 (Amount1),
-- from the accounts' movements other than the closing entries to 911.
CREATE PROCEDURE GJ_rptFinancialReportPL15 @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @iData tinyint,
    @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Date1 datetime, @Date2 datetime, @Year1 datetime
    SELECT @Date1 = Date1 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID1
    SELECT @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID2
    SELECT @Year1 = MIN(Date1) FROM AP_tblPeriodList WHERE YearID = (SELECT YearID FROM AP_tblPeriodList WHERE PeriodID = @PeriodID2)
    SELECT F.LineID,
        SUM(CASE WHEN F.iBal = 1 THEN L.Debit - L.Credit ELSE L.Credit - L.Debit END) AS Amount1,
        SUM(CASE WHEN L.DocumentDate >= @Date1 THEN (CASE WHEN F.iBal = 1 THEN L.Debit - L.Credit ELSE L.Credit - L.Debit END) ELSE 0 END) AS Amount2
    INTO #V FROM GJ_tblFinancialAcct F INNER JOIN dbo.GJ_ftLedger(@SessionID, @Year1, @Date2, @iData) L ON L.AccountID LIKE F.AcctID + '%'
    WHERE F.ReportID = 'PL' AND ISNULL(L.OffsetID, '') NOT LIKE '911%'
    GROUP BY F.LineID
    EXEC GJ_spFinancialReport 'PL', @OutputName, '_GJ_tmpFinancialReportPL15'
END
GO
-- GJYCF: the cash flow of the periods @PeriodID1..@PeriodID2 (Amount2) and of their year to @PeriodID2 (Amount1): the lines
-- of the cash accounts (IsCash) by the account they are offset against (@iMethod 1), or one line a reason of receipt or
-- payment of the vouchers (@iMethod 2, PRTypeID); with the cash at the start and at the end.
CREATE PROCEDURE GJ_rptFinancialReportCF @SessionID nvarchar(50), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @iData tinyint,
    @iMethod tinyint, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @Date1 datetime, @Date2 datetime, @Year1 datetime
    SELECT @Date1 = Date1 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID1
    SELECT @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID2
    SELECT @Year1 = MIN(Date1) FROM AP_tblPeriodList WHERE YearID = (SELECT YearID FROM AP_tblPeriodList WHERE PeriodID = @PeriodID2)
    SELECT L.RowID, L.MRowID, ISNULL(L.OffsetID, '') AS OffsetID, CASE WHEN L.Debit - L.Credit >= 0 THEN 1 ELSE 2 END AS iBal,
        ABS(L.Debit - L.Credit) AS Amount1, CASE WHEN L.DocumentDate >= @Date1 THEN ABS(L.Debit - L.Credit) ELSE 0 END AS Amount2
    INTO #C FROM dbo.GJ_ftLedger(@SessionID, @Year1, @Date2, @iData) L INNER JOIN CF_tblAccountList A ON A.AccountID = L.AccountID AND A.IsCash = 1
    WHERE ISNULL(L.OffsetID, '') NOT IN (SELECT AccountID FROM CF_tblAccountList WHERE IsCash = 1)
    SELECT L.AccountID, SUM(CASE WHEN L.DocumentDate < @Year1 THEN L.Debit - L.Credit ELSE 0 END) AS Open1,
        SUM(CASE WHEN L.DocumentDate < @Date1 THEN L.Debit - L.Credit ELSE 0 END) AS Open2
    INTO #O FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', @Date2, @iData) L INNER JOIN CF_tblAccountList A ON A.AccountID = L.AccountID AND A.IsCash = 1
    GROUP BY L.AccountID
    IF @iMethod = 2
    BEGIN
        SELECT ISNULL(V.PRTypeID, '') AS LineID, ISNULL(MAX(P.PRTypeName), N'') AS LineName,
            SUM(CASE WHEN C.iBal = 1 THEN C.Amount1 ELSE -C.Amount1 END) AS Amount1, SUM(CASE WHEN C.iBal = 1 THEN C.Amount2 ELSE -C.Amount2 END) AS Amount2,
            0 AS iOrder
        INTO #R FROM #C C LEFT JOIN CB_tblPRVoucher V ON V.MRowID = C.MRowID LEFT JOIN CF_tblPRTypeList P ON P.PRTypeID = V.PRTypeID
        GROUP BY ISNULL(V.PRTypeID, '')
        INSERT INTO #R SELECT '60', N'Tiền và tương đương tiền đầu kỳ', ISNULL(SUM(Open1), 0), ISNULL(SUM(Open2), 0), 1 FROM #O
        INSERT INTO #R SELECT '70', N'Tiền và tương đương tiền cuối kỳ', SUM(Amount1), SUM(Amount2), 2 FROM #R
        EXEC GJ_spReportOut @OutputName, '_GJ_tmpFinancialReportCF'
        RETURN
    END
    SELECT C.RowID, F.LineID, C.Amount1, C.Amount2,
        ROW_NUMBER() OVER (PARTITION BY C.RowID ORDER BY LEN(F.AcctID) DESC, F.LineID) AS iMatch
    INTO #M FROM #C C INNER JOIN GJ_tblFinancialAcct F ON F.ReportID = 'CF' AND F.iBal = C.iBal AND C.OffsetID LIKE F.AcctID + '%'
    SELECT LineID, SUM(Amount1) AS Amount1, SUM(Amount2) AS Amount2 INTO #V FROM #M WHERE iMatch = 1 GROUP BY LineID
    INSERT INTO #V SELECT '60', ISNULL(SUM(Open1), 0), ISNULL(SUM(Open2), 0) FROM #O
    EXEC GJ_spFinancialReport 'CF', @OutputName, '_GJ_tmpFinancialReportCF'
END
GO
-- GJYS: the picked accounts (CFID AccountID) summed by their class (the first digit): the balance at @Date1, the debits and
-- credits to @Date2 and the balance then.
CREATE PROCEDURE GJ_rptFinancialSummary @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @iData tinyint, @OutputName nvarchar(100)
AS
BEGIN
    SELECT LEFT(L.AccountID, 1) AS ClassID, SUM(CASE WHEN L.DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date1)) THEN L.Debit - L.Credit ELSE 0 END) AS OpenBal,
        SUM(CASE WHEN L.DocumentDate >= DATEADD(DAY, 1, CONVERT(date, @Date1)) THEN L.Debit ELSE 0 END) AS Debit,
        SUM(CASE WHEN L.DocumentDate >= DATEADD(DAY, 1, CONVERT(date, @Date1)) THEN L.Credit ELSE 0 END) AS Credit,
        SUM(L.Debit - L.Credit) AS CloseBal
    INTO #R FROM dbo.GJ_ftLedger(@SessionID, '1900-01-01', @Date2, @iData) L
    WHERE L.AccountID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'AccountID')
    GROUP BY LEFT(L.AccountID, 1)
    ORDER BY 1
    EXEC GJ_spReportOut @OutputName, '_GJ_tmpFinancialSummary'
END
GO
-- GCE: the closing of the periods @PeriodID1..@PeriodID2: one entry a period, branch and data book (MRowID GCE...) that
-- clears the revenue and expense accounts (classes 5 to 8) of the period into 911 and carries 911 to the retained profit
-- (4212, else 421). Running it again replaces the period's closing entries.
CREATE PROCEDURE GJ_spClosingEntry_Calc @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7), @CreatorID nvarchar(50)
AS
BEGIN
    DECLARE @ProfitID nvarchar(50), @Date1 datetime, @Date2 datetime
    SELECT @ProfitID = MIN(AccountID) FROM CF_tblAccountList WHERE AccountID IN ('4212', '421')
    SELECT @Date1 = Date1 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID1
    SELECT @Date2 = Date2 FROM AP_tblPeriodList WHERE PeriodID = @PeriodID2
    DELETE FROM GJ_tblJournalEntryDetail WHERE MRowID IN (SELECT MRowID FROM GJ_tblJournalEntry
        WHERE SystemID = 'GCE' AND PeriodID >= @PeriodID1 AND PeriodID <= @PeriodID2)
    DELETE FROM GJ_tblJournalEntry WHERE SystemID = 'GCE' AND PeriodID >= @PeriodID1 AND PeriodID <= @PeriodID2
    SELECT G.BranchID, G.PeriodID, G.iData, D.AccountID, SUM(D.Debit - D.Credit) AS Bal
    INTO #B FROM GJ_tblJournalEntry G INNER JOIN GJ_tblJournalEntryDetail D ON D.MRowID = G.MRowID
    WHERE G.PeriodID >= @PeriodID1 AND G.PeriodID <= @PeriodID2 AND LEFT(D.AccountID, 1) IN ('5', '6', '7', '8')
    GROUP BY G.BranchID, G.PeriodID, G.iData, D.AccountID
    HAVING SUM(D.Debit - D.Credit) <> 0
    SELECT DISTINCT 'GCE' + B.BranchID + REPLACE(B.PeriodID, '/', '') + CONVERT(nvarchar(3), B.iData) AS MRowID, CONVERT(nvarchar(50), NULL) AS StampID,
        'KC' + REPLACE(B.PeriodID, '/', '') + '-' + B.BranchID + '-' + CONVERT(nvarchar(3), B.iData) AS DocumentID, P.Date2 AS DocumentDate,
        CONVERT(nvarchar(50), 'GJ') AS TransID, B.PeriodID, B.BranchID, CONVERT(nvarchar(10), 'GCE') AS SystemID, CONVERT(nvarchar(50), NULL) AS ProfileID,
        CONVERT(nvarchar(50), NULL) AS ObjectID, S.BaseID AS OrglID, N'Kết chuyển cuối kỳ ' + B.PeriodID AS MemoVN, CONVERT(nvarchar(500), NULL) AS MemoEG,
        CONVERT(nvarchar(50), NULL) AS AutomaticText, CONVERT(datetime, NULL) AS DueDate, B.iData, CONVERT(tinyint, 2) AS iApp,
        CONVERT(tinyint, 0) AS iStatus, CONVERT(bit, 0) AS IsLocked, @CreatorID AS CreatorID
    INTO #H FROM #B B INNER JOIN AP_tblPeriodList P ON P.PeriodID = B.PeriodID LEFT JOIN AP_tblSetup S ON S.IsActive = 1
    SELECT 'GCE' + B.BranchID + REPLACE(B.PeriodID, '/', '') + CONVERT(nvarchar(3), B.iData) AS MRowID, 'GCE' + B.BranchID + REPLACE(B.PeriodID, '/', '')
        + CONVERT(nvarchar(3), B.iData) + '.' + B.AccountID AS RowID, CASE WHEN B.Bal > 0 THEN CONVERT(nvarchar(50), '911') ELSE B.AccountID END AS DrAcctID,
        CASE WHEN B.Bal > 0 THEN B.AccountID ELSE CONVERT(nvarchar(50), '911') END AS CrAcctID, CONVERT(nvarchar(50), NULL) AS ObjectID,
        CONVERT(nvarchar(50), NULL) AS DebtID, ABS(B.Bal) AS BaseAmt, ABS(B.Bal) AS OrglAmt, S.BaseID AS OrglID, CONVERT(nvarchar(50), NULL) AS JobID,
        CONVERT(nvarchar(50), NULL) AS CostID, CONVERT(nvarchar(50), NULL) AS ACode1ID, CONVERT(nvarchar(50), NULL) AS ACode2ID,
        CONVERT(nvarchar(50), NULL) AS ACode3ID, CONVERT(nvarchar(50), NULL) AS ACode4ID, CONVERT(nvarchar(50), NULL) AS ACode5ID,
        CONVERT(nvarchar(500), NULL) AS Remarks, CONVERT(int, 1) AS iRow
    INTO #L FROM #B B LEFT JOIN AP_tblSetup S ON S.IsActive = 1
    INSERT INTO #L SELECT MRowID, MRowID + '.911', CASE WHEN SUM(CASE WHEN DrAcctID = '911' THEN -BaseAmt ELSE BaseAmt END) > 0 THEN '911' ELSE @ProfitID END,
        CASE WHEN SUM(CASE WHEN DrAcctID = '911' THEN -BaseAmt ELSE BaseAmt END) > 0 THEN @ProfitID ELSE '911' END, NULL, NULL,
        ABS(SUM(CASE WHEN DrAcctID = '911' THEN -BaseAmt ELSE BaseAmt END)), ABS(SUM(CASE WHEN DrAcctID = '911' THEN -BaseAmt ELSE BaseAmt END)),
        MAX(OrglID), NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, 2
    FROM #L GROUP BY MRowID
    EXEC GJ_spJournalEntry_Write
    EXEC GJ_spJournalEntry_Post 'GCE%', @Date1, @Date2, 0
END
GO
-- GZC: the entries dated @Date1..@Date2 in the data book @iData (GJ_spDocumentList_Fillter), and those of them with a line
-- whose offset account is missing (GJ_spDocumentList_Offset).
CREATE PROCEDURE GJ_spDocumentList_Fillter @Date1 datetime, @Date2 datetime, @iData tinyint, @UserID nvarchar(50)
AS
    SELECT * FROM GJ_tblJournalEntry
    WHERE (DocumentDate >= CONVERT(date, @Date1)) AND (DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2))) AND (iData = @iData)
    ORDER BY DocumentDate, DocumentID
GO
CREATE PROCEDURE GJ_spDocumentList_Offset @Date1 datetime, @Date2 datetime, @iData tinyint, @UserID nvarchar(50)
AS
    SELECT * FROM GJ_tblJournalEntry G
    WHERE (G.DocumentDate >= CONVERT(date, @Date1)) AND (G.DocumentDate < DATEADD(DAY, 1, CONVERT(date, @Date2))) AND (G.iData = @iData)
        AND EXISTS (SELECT 1 FROM GJ_tblJournalEntryDetail D WHERE D.MRowID = G.MRowID AND ISNULL(D.OffsetID, '') = '')
    ORDER BY G.DocumentDate, G.DocumentID
GO
-- GJZ05: the documents of kind @TransID of a branch, period and data book in the order they were dated and numbered, from
-- the document's own table (AP_tblAutomaticSetup), each with an empty new number DocID.
CREATE PROCEDURE GJ_spJournalEntryReID_Load @BranchID nvarchar(50), @PeriodID nvarchar(7), @TransID nvarchar(50), @iData tinyint
AS
BEGIN
    DECLARE @Table nvarchar(200), @SQL nvarchar(max)
    SELECT @Table = MasterTable FROM AP_tblAutomaticSetup WHERE RunID = @TransID
    SET @SQL = 'SELECT MRowID, DocumentID, DocumentDate, AutomaticText, CONVERT(nvarchar(50), '''') AS DocID, MemoVN FROM [' + @Table + ']'
        + ' WHERE TransID = @TransID AND BranchID = @BranchID AND PeriodID = @PeriodID AND iData = @iData ORDER BY DocumentDate, DocumentID'
    EXEC sp_executesql @SQL, N'@BranchID nvarchar(50), @PeriodID nvarchar(7), @TransID nvarchar(50), @iData tinyint',
        @BranchID = @BranchID, @PeriodID = @PeriodID, @TransID = @TransID, @iData = @iData
END
GO
-- Gives document @MRowID the number @ID2 (was @ID1) and its numbering text, in its own table, the journal and the debts.
CREATE PROCEDURE GJ_spJournalEntryReID_Save @MRowID nvarchar(50), @AutomaticText nvarchar(50), @ID1 nvarchar(50), @ID2 nvarchar(50)
AS
BEGIN
    DECLARE @Table nvarchar(200), @SQL nvarchar(max)
    SELECT @Table = S.MasterTable FROM AP_tblAutomaticSetup S INNER JOIN GJ_tblJournalEntry G ON G.TransID = S.RunID WHERE G.MRowID = @MRowID
    IF @Table IS NOT NULL AND @Table <> 'GJ_tblJournalEntry'
    BEGIN
        SET @SQL = 'UPDATE [' + @Table + '] SET DocumentID = @ID2, AutomaticText = @AutomaticText WHERE MRowID = @MRowID AND DocumentID = @ID1'
        EXEC sp_executesql @SQL, N'@MRowID nvarchar(50), @AutomaticText nvarchar(50), @ID1 nvarchar(50), @ID2 nvarchar(50)',
            @MRowID = @MRowID, @AutomaticText = @AutomaticText, @ID1 = @ID1, @ID2 = @ID2
    END
    UPDATE GJ_tblJournalEntry SET DocumentID = @ID2, AutomaticText = @AutomaticText WHERE MRowID = @MRowID AND DocumentID = @ID1
    UPDATE DM_tblDebtList SET DocumentID = @ID2 WHERE MRowID = @MRowID
END
GO
-- The payroll entry of a period and branch (GJ_frmJournalEntry's HRM): the salaries paid, by department, debited to the
-- department's cost account and credited to its salary account.
CREATE PROCEDURE GJ_spJournalEntryDetail_HRM @PeriodID nvarchar(7), @BranchID nvarchar(50)
AS
    SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, P.CostAcctID AS AccountID, P.SalaryAcctID AS OffsetID, CONVERT(nvarchar(50), NULL) AS ObjectID,
        SUM(D.PaymentAmt) AS Debit, CONVERT(decimal(28, 4), 0) AS Credit, P.DepartmentID AS Remarks
    FROM HP_tblSalaryPayment S INNER JOIN HP_tblSalaryPaymentDetail D ON D.MRowID = S.MRowID
        INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID INNER JOIN HR_tblEmployeeJob J ON J.RowID = E.JobRowID
        INNER JOIN AP_tblDepartmentList P ON P.DepartmentID = J.DepartmentID
    WHERE S.PeriodID = @PeriodID AND S.BranchID = @BranchID
    GROUP BY P.DepartmentID, P.CostAcctID, P.SalaryAcctID
    UNION ALL
    SELECT CONVERT(nvarchar(50), NEWID()), P.SalaryAcctID, P.CostAcctID, NULL, 0, SUM(D.PaymentAmt), P.DepartmentID
    FROM HP_tblSalaryPayment S INNER JOIN HP_tblSalaryPaymentDetail D ON D.MRowID = S.MRowID
        INNER JOIN HR_tblEmployeeList E ON E.EmpRowID = D.EmpRowID INNER JOIN HR_tblEmployeeJob J ON J.RowID = E.JobRowID
        INNER JOIN AP_tblDepartmentList P ON P.DepartmentID = J.DepartmentID
    WHERE S.PeriodID = @PeriodID AND S.BranchID = @BranchID
    GROUP BY P.DepartmentID, P.CostAcctID, P.SalaryAcctID
GO
-- The lines of a journal entry imported from the sheet GJ (JS_frmImport: table z<OutputName>_GJ), with the columns AccountID,
-- OffsetID, ObjectID, Debit, Credit, JobID, CostID and Remarks.
CREATE PROCEDURE GJ_spJournalEntryDetail_Imp @OutputName nvarchar(100)
AS
    EXEC ('SELECT CONVERT(nvarchar(50), NEWID()) AS RowID, CONVERT(nvarchar(50), AccountID) AS AccountID, CONVERT(nvarchar(50), OffsetID) AS OffsetID, '
        + 'CONVERT(nvarchar(50), ObjectID) AS ObjectID, CONVERT(decimal(28, 4), ISNULL(Debit, 0)) AS Debit, CONVERT(decimal(28, 4), ISNULL(Credit, 0)) AS Credit, '
        + 'CONVERT(nvarchar(50), JobID) AS JobID, CONVERT(nvarchar(50), CostID) AS CostID, CONVERT(nvarchar(500), Remarks) AS Remarks '
        + 'FROM [z' + @OutputName + '_GJ] WHERE ISNULL(CONVERT(nvarchar(50), AccountID), '''') <> ''''')
GO
-- The documents that refer to the entry @MRowID (ALL's AP_fLockDebt: such an entry is neither edited nor deleted): the
-- payments and payment requests on its debt, and the returns, invoices and cost allocations of a purchase.
CREATE PROCEDURE GJ_spJournalEntry_Locked @MRowID nvarchar(50)
AS
    SELECT V.TransID, V.DocumentID, V.DocumentDate, V.MemoVN FROM CB_tblPRVoucher V
    WHERE V.MRowID IN (SELECT MRowID FROM CB_tblPRVoucherDetail WHERE DebtID = @MRowID)
    UNION ALL
    SELECT R.TransID, R.DocumentID, R.DocumentDate, R.MemoVN FROM CB_tblPRRequest R
    WHERE R.MRowID IN (SELECT MRowID FROM CB_tblPRRequestDetail WHERE DebtID = @MRowID)
    UNION ALL
    SELECT P.TransID, P.DocumentID, P.DocumentDate, P.MemoVN FROM PI_tblPurchasingItem P
    WHERE P.MRowID IN (SELECT MRowID FROM PI_tblPurchasingItemDetail WHERE PIMReturnID = @MRowID)
    UNION ALL
    SELECT P.TransID, P.DocumentID, P.DocumentDate, P.MemoVN FROM PI_tblPurchasingInvoice P
    WHERE P.MRowID IN (SELECT MRowID FROM PI_tblPurchasingInvoiceDetail WHERE PIMRowID = @MRowID)
    UNION ALL
    SELECT P.TransID, P.DocumentID, P.DocumentDate, P.MemoVN FROM PI_tblPurchasingAllo P
    WHERE P.MRowID IN (SELECT MRowID FROM PI_tblPurchasingAlloDetail WHERE PIMRowID = @MRowID)
GO
