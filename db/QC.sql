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
-- The lines of the receipt or issue @DocumentID of @TransID (stock, purchase and sale documents, as QY01 counts them) that a
-- check reads with "Đọc Chứng từ": the document's object and each line's item and quantity.
CREATE PROCEDURE QC_spCheckingItem_Doc @TransID nvarchar(50), @DocumentID nvarchar(50)
AS
    SELECT X.ObjectID, X.ItemID, I.ItemName, X.InvQty FROM (
        SELECT G.ObjectID, D.ItemID, D.InvQty, D.iRow FROM IV_tblIEInventory G INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = G.MRowID
        WHERE G.TransID = @TransID AND G.DocumentID = @DocumentID
        UNION ALL
        SELECT G.ObjectID, D.ItemID, D.InvQty, D.iRow FROM PI_tblPurchasingItem G INNER JOIN PI_tblPurchasingItemDetail D ON D.MRowID = G.MRowID
        WHERE G.TransID = @TransID AND G.DocumentID = @DocumentID
        UNION ALL
        SELECT G.CusObjectID, D.ItemID, D.InvQty, D.iRow FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = G.MRowID
        WHERE G.TransID = @TransID AND G.DocumentID = @DocumentID) X
    LEFT JOIN CF_tblItemList I ON I.ItemID = X.ItemID ORDER BY X.iRow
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
-- The checks' lines staged under @SessionID by QC_clsCheckingItem and QC_clsCheckingSub, then moved by QC_spChecking_Save.
CREATE TABLE QC_tblCheckingItemTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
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
CREATE TABLE QC_tblCheckingSubTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    DRowID nvarchar(50) NULL,
    ErrorID nvarchar(50) NULL,
    LevelID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE QC_spCheckingItemTmp_Save @RowID nvarchar(50), @ItemID nvarchar(50), @CateID nvarchar(50), @StandardID nvarchar(50),
    @InvQty decimal(28, 4), @InvQtyE decimal(28, 4), @Amount decimal(28, 4), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO QC_tblCheckingItemTmp (SessionID, RowID, ItemID, CateID, StandardID, InvQty, InvQtyE, Amount, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@RowID, ''), NEWID()), @ItemID, @CateID, @StandardID, ISNULL(@InvQty, 0), ISNULL(@InvQtyE, 0), ISNULL(@Amount, 0),
        @Remarks, ISNULL(@iRow, 0))
GO
CREATE PROCEDURE QC_spCheckingSubTmp_Save @RowID nvarchar(50), @DRowID nvarchar(50), @ErrorID nvarchar(50), @LevelID nvarchar(50),
    @InvQty decimal(28, 4), @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO QC_tblCheckingSubTmp (SessionID, RowID, DRowID, ErrorID, LevelID, InvQty, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@RowID, ''), NEWID()), @DRowID, @ErrorID, @LevelID, ISNULL(@InvQty, 0), @Remarks, ISNULL(@iRow, 0))
GO
-- A check and its lines: the header inserted (@iSave 2) or updated, its items and errors replaced by the staged rows.
CREATE PROCEDURE QC_spChecking_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500),
    @MemoEG nvarchar(500), @ObjectID nvarchar(50), @DebtAcctID nvarchar(50), @BranchID nvarchar(50), @QCTransID nvarchar(50),
    @AutomaticText nvarchar(500), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7)
    SELECT TOP 1 @PeriodID = PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2
    IF EXISTS (SELECT 1 FROM QC_tblChecking WHERE MRowID = @MRowID)
        UPDATE QC_tblChecking SET DocumentID = @DocumentID, DocumentDate = @DocumentDate, PeriodID = @PeriodID, MemoVN = @MemoVN, MemoEG = @MemoEG,
            ObjectID = @ObjectID, DebtAcctID = @DebtAcctID, BranchID = @BranchID, QCTransID = @QCTransID WHERE MRowID = @MRowID
    ELSE
        INSERT INTO QC_tblChecking (MRowID, DocumentID, DocumentDate, PeriodID, TransID, QCTransID, MemoVN, MemoEG, ObjectID, DebtAcctID, BranchID,
            AutomaticText, CreatorID)
        VALUES (@MRowID, @DocumentID, @DocumentDate, @PeriodID, 'QCK', @QCTransID, @MemoVN, @MemoEG, @ObjectID, @DebtAcctID, @BranchID,
            @AutomaticText, @CreatorID)
    DELETE FROM QC_tblCheckingItem WHERE MRowID = @MRowID
    DELETE FROM QC_tblCheckingSub WHERE MRowID = @MRowID
    INSERT INTO QC_tblCheckingItem (RowID, MRowID, ItemID, CateID, StandardID, InvQty, InvQtyE, Amount, Remarks, iRow)
    SELECT RowID, @MRowID, ItemID, CateID, StandardID, InvQty, InvQtyE, Amount, Remarks, iRow FROM QC_tblCheckingItemTmp
    WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    INSERT INTO QC_tblCheckingSub (RowID, MRowID, DRowID, ErrorID, LevelID, InvQty, Remarks, iRow)
    SELECT RowID, @MRowID, DRowID, ErrorID, LevelID, InvQty, Remarks, iRow FROM QC_tblCheckingSubTmp
    WHERE SessionID = @SessionID AND ISNULL(ErrorID, '') <> ''
    DELETE FROM QC_tblCheckingItemTmp WHERE SessionID = @SessionID
    DELETE FROM QC_tblCheckingSubTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE QC_spChecking_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM QC_tblCheckingSub WHERE MRowID = @MRowID
    DELETE FROM QC_tblCheckingItem WHERE MRowID = @MRowID
    DELETE FROM QC_tblChecking WHERE MRowID = @MRowID
END
GO
-- Charges a check's failed goods to its vendor (@IsPosted 1) or takes the charge back (0).
CREATE PROCEDURE QC_spChecking_Post @MRowID nvarchar(50), @IsPosted bit, @CreatorID nvarchar(50)
AS
    UPDATE QC_tblChecking SET IsPosted = @IsPosted WHERE MRowID = @MRowID
GO
-- A check's print: its header with each item line in [z<OutputName>_QC_tmpChecking], the errors found per item in [..._QC_tmpChecking1].
CREATE PROCEDURE QC_spChecking_Prt @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_QC_tmpChecking'
    SELECT Q.MRowID, Q.DocumentID, Q.DocumentDate, Q.BranchID, Q.QCTransID, Q.ObjectID, O.ObjectName, O.Address, Q.DebtAcctID, Q.MemoVN, Q.MemoEG,
        Q.IsPosted, D.RowID, D.iRow, D.ItemID, I.ItemName, I.InvUMID, D.CateID, C.CateName1, D.StandardID, D.InvQty, D.InvQtyE, D.Amount, D.Remarks
    INTO #Checking FROM QC_tblChecking Q LEFT JOIN QC_tblCheckingItem D ON D.MRowID = Q.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = Q.ObjectID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID LEFT JOIN QC_tblCheckingCate C ON C.CateID = D.CateID
    WHERE Q.MRowID = @MRowID
    SELECT S.DRowID, D.ItemID, I.ItemName, S.iRow, S.ErrorID, E.ErrorName1, S.LevelID, L.LevelName1, S.InvQty, S.Remarks
    INTO #CheckingSub FROM QC_tblCheckingSub S LEFT JOIN QC_tblCheckingItem D ON D.RowID = S.DRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN QC_tblErrorList E ON E.ErrorID = S.ErrorID LEFT JOIN QC_tblErrorLevel L ON L.LevelID = S.LevelID
    WHERE S.MRowID = @MRowID
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '1]')
    EXEC ('SELECT * INTO [' + @T + '] FROM #Checking ORDER BY iRow')
    EXEC ('SELECT * INTO [' + @T + '1] FROM #CheckingSub ORDER BY DRowID, iRow')
    DROP TABLE #Checking
    DROP TABLE #CheckingSub
END
GO
-- The check status of the receipts and issues (QY01) dated @Date1 to @Date2 of the branches and transactions picked under
-- @SessionID and the objects matching @ObjectID: per branch, transaction, object and item, the quantity moved, the quantity
-- the checks of that transaction and object took in the same dates, its failed part and what is left unchecked; into
-- [z<OutputName>_QC_tmpCheckingStatus].
CREATE PROCEDURE QC_rptCheckingStatus @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%',
    @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_QC_tmpCheckingStatus'
    SET @ObjectID = ISNULL(NULLIF(@ObjectID, ''), '%')
    SELECT X.BranchID, X.TransID, X.ObjectID, X.ItemID, SUM(X.InvQty) AS InvQty, SUM(X.CheckQty) AS CheckQty, SUM(X.ErrorQty) AS ErrorQty
    INTO #Status FROM (
        SELECT G.BranchID, G.TransID, G.ObjectID, D.ItemID, D.InvQty, CONVERT(decimal(28, 4), 0) AS CheckQty, CONVERT(decimal(28, 4), 0) AS ErrorQty, G.DocumentDate
        FROM IV_tblIEInventory G INNER JOIN IV_tblIEInventoryDetail D ON D.MRowID = G.MRowID
        UNION ALL
        SELECT G.BranchID, G.TransID, G.ObjectID, D.ItemID, D.InvQty, 0, 0, G.DocumentDate
        FROM PI_tblPurchasingItem G INNER JOIN PI_tblPurchasingItemDetail D ON D.MRowID = G.MRowID
        UNION ALL
        SELECT G.BranchID, G.TransID, G.CusObjectID, D.ItemID, D.InvQty, 0, 0, G.DocumentDate
        FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = G.MRowID
        UNION ALL
        SELECT Q.BranchID, Q.QCTransID, Q.ObjectID, D.ItemID, 0, D.InvQty, D.InvQtyE, Q.DocumentDate
        FROM QC_tblChecking Q INNER JOIN QC_tblCheckingItem D ON D.MRowID = Q.MRowID) X
    WHERE (CONVERT(date, X.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)) AND (ISNULL(X.ObjectID, '') LIKE @ObjectID)
        AND X.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND X.TransID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'TransID')
    GROUP BY X.BranchID, X.TransID, X.ObjectID, X.ItemID
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('SELECT S.BranchID, S.TransID, T.TransNameVN, S.ObjectID, O.ObjectName, S.ItemID, I.ItemName, I.InvUMID, S.InvQty, S.CheckQty, S.ErrorQty, '
        + 'S.InvQty - S.CheckQty AS UnCheckQty INTO [' + @T + '] FROM #Status S LEFT JOIN AP_tblTransList T ON T.TransID = S.TransID '
        + 'LEFT JOIN CF_tblObjectList O ON O.ObjectID = S.ObjectID LEFT JOIN CF_tblItemList I ON I.ItemID = S.ItemID ORDER BY S.BranchID, S.TransID, S.ObjectID, S.ItemID')
    DROP TABLE #Status
END
GO
-- The check categories, error groups, levels, lists and standards: Find with the caller's @Where, Save as insert or update
-- on the code, Del on the code.
CREATE PROCEDURE QC_spCheckingCate_Save @CateID nvarchar(50), @CateName1 nvarchar(250), @CateName2 nvarchar(250), @IsCalcPer bit, @IsDebt bit,
    @IsLocked bit, @CreatorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM QC_tblCheckingCate WHERE CateID = @CateID)
        UPDATE QC_tblCheckingCate SET CateName1 = @CateName1, CateName2 = @CateName2, IsCalcPer = ISNULL(@IsCalcPer, 0), IsDebt = ISNULL(@IsDebt, 0),
            IsLocked = ISNULL(@IsLocked, 0) WHERE CateID = @CateID
    ELSE
        INSERT INTO QC_tblCheckingCate (CateID, CateName1, CateName2, IsCalcPer, IsDebt, IsLocked, CreatorID)
        VALUES (@CateID, @CateName1, @CateName2, ISNULL(@IsCalcPer, 0), ISNULL(@IsDebt, 0), ISNULL(@IsLocked, 0), @CreatorID)
GO
CREATE PROCEDURE QC_spCheckingCate_Del @CateID nvarchar(50)
AS
    DELETE FROM QC_tblCheckingCate WHERE CateID = @CateID
GO
CREATE PROCEDURE QC_spErrorGroup_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM QC_tblErrorGroup' + ISNULL(@Where, '') + ' ORDER BY GroupID')
GO
CREATE PROCEDURE QC_spErrorGroup_Save @GroupID nvarchar(50), @GroupName1 nvarchar(250), @GroupName2 nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM QC_tblErrorGroup WHERE GroupID = @GroupID)
        UPDATE QC_tblErrorGroup SET GroupName1 = @GroupName1, GroupName2 = @GroupName2, IsLocked = ISNULL(@IsLocked, 0) WHERE GroupID = @GroupID
    ELSE
        INSERT INTO QC_tblErrorGroup (GroupID, GroupName1, GroupName2, IsLocked, CreatorID) VALUES (@GroupID, @GroupName1, @GroupName2, ISNULL(@IsLocked, 0), @CreatorID)
GO
CREATE PROCEDURE QC_spErrorGroup_Del @GroupID nvarchar(50)
AS
    DELETE FROM QC_tblErrorGroup WHERE GroupID = @GroupID
GO
CREATE PROCEDURE QC_spErrorLevel_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM QC_tblErrorLevel' + ISNULL(@Where, '') + ' ORDER BY LevelID')
GO
CREATE PROCEDURE QC_spErrorLevel_Save @LevelID nvarchar(50), @LevelName1 nvarchar(250), @LevelName2 nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM QC_tblErrorLevel WHERE LevelID = @LevelID)
        UPDATE QC_tblErrorLevel SET LevelName1 = @LevelName1, LevelName2 = @LevelName2, IsLocked = ISNULL(@IsLocked, 0) WHERE LevelID = @LevelID
    ELSE
        INSERT INTO QC_tblErrorLevel (LevelID, LevelName1, LevelName2, IsLocked, CreatorID) VALUES (@LevelID, @LevelName1, @LevelName2, ISNULL(@IsLocked, 0), @CreatorID)
GO
CREATE PROCEDURE QC_spErrorLevel_Del @LevelID nvarchar(50)
AS
    DELETE FROM QC_tblErrorLevel WHERE LevelID = @LevelID
GO
CREATE PROCEDURE QC_spErrorList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM QC_tblErrorList' + ISNULL(@Where, '') + ' ORDER BY ErrorID')
GO
CREATE PROCEDURE QC_spErrorList_Save @ErrorID nvarchar(50), @ErrorName1 nvarchar(250), @ErrorName2 nvarchar(250), @GroupID nvarchar(50),
    @LevelID nvarchar(50), @IsLocked bit, @CreatorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM QC_tblErrorList WHERE ErrorID = @ErrorID)
        UPDATE QC_tblErrorList SET ErrorName1 = @ErrorName1, ErrorName2 = @ErrorName2, GroupID = @GroupID, LevelID = @LevelID,
            IsLocked = ISNULL(@IsLocked, 0) WHERE ErrorID = @ErrorID
    ELSE
        INSERT INTO QC_tblErrorList (ErrorID, ErrorName1, ErrorName2, GroupID, LevelID, IsLocked, CreatorID)
        VALUES (@ErrorID, @ErrorName1, @ErrorName2, @GroupID, @LevelID, ISNULL(@IsLocked, 0), @CreatorID)
GO
CREATE PROCEDURE QC_spErrorList_Del @ErrorID nvarchar(50)
AS
    DELETE FROM QC_tblErrorList WHERE ErrorID = @ErrorID
GO
CREATE PROCEDURE QC_spStandard_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM QC_tblStandard' + ISNULL(@Where, '') + ' ORDER BY StandardID')
GO
CREATE PROCEDURE QC_spStandard_Save @StandardID nvarchar(50), @StandardName1 nvarchar(250), @StandardName2 nvarchar(250), @iApp tinyint, @IsLocked bit,
    @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM QC_tblStandard WHERE StandardID = @StandardID)
        UPDATE QC_tblStandard SET StandardName1 = @StandardName1, StandardName2 = @StandardName2, iApp = ISNULL(@iApp, 0), IsLocked = ISNULL(@IsLocked, 0)
        WHERE StandardID = @StandardID
    ELSE
        INSERT INTO QC_tblStandard (StandardID, StandardName1, StandardName2, iApp, IsLocked, CreatorID)
        VALUES (@StandardID, @StandardName1, @StandardName2, ISNULL(@iApp, 0), ISNULL(@IsLocked, 0), @CreatorID)
GO
CREATE PROCEDURE QC_spStandard_Del @StandardID nvarchar(50)
AS
    DELETE FROM QC_tblStandard WHERE StandardID = @StandardID
GO
-- A standard's print, into [z<OutputName>_QC_tmpStandard].
CREATE PROCEDURE QC_spStandard_Prt @StandardID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_QC_tmpStandard'
    SELECT StandardID, StandardName1, StandardName2, iApp, IsLocked INTO #Standard FROM QC_tblStandard WHERE StandardID = @StandardID
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('SELECT * INTO [' + @T + '] FROM #Standard')
    DROP TABLE #Standard
END
GO
