-- GJ: the journal every document posts to; the shell reads it to find a document by its number (F8, AP_spSearch) and to
-- open a document from a message (021 MenuAll.JS_TransOpen); Libs JS_APLibs sums its detail by account.

CREATE TABLE GJ_tblJournalEntry (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    DocumentID nvarchar(50) NOT NULL,
    DocumentDate datetime NOT NULL,
    TransID nvarchar(50) NOT NULL,
    PeriodID nvarchar(7) NULL,
    BranchID nvarchar(50) NULL,
    SystemID nvarchar(10) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    IsPosted bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE GJ_tblJournalEntryDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NOT NULL,
    AccountID nvarchar(50) NOT NULL,
    Debit decimal(28, 4) NOT NULL DEFAULT 0,
    Credit decimal(28, 4) NOT NULL DEFAULT 0,
    ObjectID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL
)
GO
-- Marks the entries dated @Date1..@Date2 (MRowID LIKE @MRowID) posted (@iPost 1) or not (0) (006 SVR, 005 GJ_frmRePost).
CREATE PROCEDURE GJ_spJournalEntry_Post @MRowID nvarchar(50) = '%', @Date1 datetime, @Date2 datetime, @iPost tinyint = 1
AS
    UPDATE GJ_tblJournalEntry SET IsPosted = CASE WHEN @iPost = 0 THEN 0 ELSE 1 END
    WHERE (MRowID LIKE ISNULL(@MRowID, '%')) AND (DocumentDate BETWEEN @Date1 AND @Date2)
GO
