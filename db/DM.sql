-- DM: debts (009): every receivable and payable a document leaves (DebtID), what is still open, and the debt limits of
-- customers; the reports are filled by procedures.
CREATE TABLE DM_tblDebtList (
    DebtID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    TransID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    DueDate datetime NULL,
    BranchID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    DebtAcctID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL,
    OrglRate decimal(28, 4) NOT NULL DEFAULT 1,
    OrglAmt decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmt decimal(28, 4) NOT NULL DEFAULT 0,
    OrglBal decimal(28, 4) NOT NULL DEFAULT 0,
    BaseBal decimal(28, 4) NOT NULL DEFAULT 0,
    MemoVN nvarchar(500) NULL,
    IsHadDRP bit NOT NULL DEFAULT 0,
    IsClosed bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE DM_tblDebtLimit (
    ObjectID nvarchar(50) NOT NULL PRIMARY KEY,
    DebtLimit decimal(28, 4) NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
