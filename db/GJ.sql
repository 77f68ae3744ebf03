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
    iRow int NOT NULL DEFAULT 0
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
-- Marks the entries dated @Date1..@Date2 (MRowID LIKE @MRowID) posted (@iPost 1) or not (0) (006 SVR, 005 GJ_frmRePost).
CREATE PROCEDURE GJ_spJournalEntry_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
    UPDATE GJ_tblJournalEntry SET IsPosted = CASE WHEN @iPost = 0 THEN 0 ELSE 1 END
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate BETWEEN @Date1 AND @Date2)
GO
-- The cash and bank requests and vouchers whose lines settle a debt the document @MRowID left (DM_tblDebtList): while
-- there is one, the document is not changed or deleted (021 Func.AP_fLockDebt, which lists them).
CREATE PROCEDURE GJ_spJournalEntry_Locked @MRowID nvarchar(50)
AS
    SELECT G.DocumentID, G.DocumentDate, G.TransID FROM CB_tblPRVoucher G
    WHERE G.MRowID IN (SELECT D.MRowID FROM CB_tblPRVoucherDetail D INNER JOIN DM_tblDebtList L ON L.DebtID = D.DebtID WHERE L.MRowID = @MRowID)
    UNION SELECT G.DocumentID, G.DocumentDate, G.TransID FROM CB_tblPRRequest G
    WHERE G.MRowID IN (SELECT D.MRowID FROM CB_tblPRRequestDetail D INNER JOIN DM_tblDebtList L ON L.DebtID = D.DebtID WHERE L.MRowID = @MRowID)
GO
