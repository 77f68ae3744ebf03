-- QC: quality checks (026): the setup QC_clsSetup reads (whether a failed check is charged to the vendor, on which
-- account and profile), the checks and their categories.

CREATE TABLE QC_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    IsDebt bit NOT NULL DEFAULT 0,
    DebtAcctID nvarchar(50) NULL,
    ProfileID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE QC_spSetup_Get
AS
    SELECT TOP 1 IsDebt, DebtAcctID, ProfileID FROM QC_tblSetup WHERE (IsActive = 1)
GO
CREATE PROCEDURE QC_spSetup_Save @IsDebt bit, @DebtAcctID nvarchar(50), @ProfileID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM QC_tblSetup WHERE IsActive = 1) INSERT INTO QC_tblSetup (IsActive) VALUES (1)
    UPDATE QC_tblSetup SET IsDebt = @IsDebt, DebtAcctID = @DebtAcctID, ProfileID = @ProfileID WHERE IsActive = 1
END
GO
-- Checks of received goods (QCK): items checked and the errors found per item; alias Q.
CREATE TABLE QC_tblChecking (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    StampID nvarchar(50) NULL,
    DocumentID nvarchar(50) NULL,
    DocumentDate datetime NULL,
    PeriodID nvarchar(7) NULL,
    TransID nvarchar(50) NULL,
    QCTransID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    ObjectID nvarchar(50) NULL,
    DebtAcctID nvarchar(50) NULL,
    BranchID nvarchar(50) NULL,
    AutomaticText nvarchar(500) NULL,
    IsPosted bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE QC_tblCheckingItem (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    CateID nvarchar(50) NULL,
    StandardID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvQtyE decimal(28, 4) NOT NULL DEFAULT 0,
    Amount decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE TABLE QC_tblCheckingSub (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    DRowID nvarchar(50) NULL,
    ErrorID nvarchar(50) NULL,
    LevelID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE QC_spChecking_Find @Where nvarchar(max) = '', @SessionID nvarchar(50), @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT Q.*, O.ObjectName FROM QC_tblChecking Q LEFT JOIN CF_tblObjectList O ON O.ObjectID = Q.ObjectID'
        + dbo.AP_fWhere(@Where, '', 'Q.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY Q.DocumentDate, Q.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE QC_spCheckingItem_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName FROM QC_tblCheckingItem D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
CREATE PROCEDURE QC_spCheckingSub_Load @MRowID nvarchar(50)
AS
    SELECT * FROM QC_tblCheckingSub WHERE (MRowID = @MRowID) ORDER BY iRow
GO
-- Check categories (QCC) and the error lists, levels, groups and standards they use.
CREATE TABLE QC_tblCheckingCate (
    CateID nvarchar(50) NOT NULL PRIMARY KEY,
    CateName1 nvarchar(250) NULL,
    CateName2 nvarchar(250) NULL,
    IsCalcPer bit NOT NULL DEFAULT 0,
    IsDebt bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE QC_spCheckingCate_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM QC_tblCheckingCate' + ISNULL(@Where, '') + ' ORDER BY CateID')
GO
CREATE TABLE QC_tblErrorGroup (
    GroupID nvarchar(50) NOT NULL PRIMARY KEY,
    GroupName1 nvarchar(250) NULL,
    GroupName2 nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE QC_tblErrorLevel (
    LevelID nvarchar(50) NOT NULL PRIMARY KEY,
    LevelName1 nvarchar(250) NULL,
    LevelName2 nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE QC_tblErrorList (
    ErrorID nvarchar(50) NOT NULL PRIMARY KEY,
    ErrorName1 nvarchar(250) NULL,
    ErrorName2 nvarchar(250) NULL,
    GroupID nvarchar(50) NULL,
    LevelID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE QC_tblStandard (
    StandardID nvarchar(50) NOT NULL PRIMARY KEY,
    StandardName1 nvarchar(250) NULL,
    StandardName2 nvarchar(250) NULL,
    iApp tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
