-- RM: retail (017): each user's retail setup (RM_Setup: the bill kind, walk-in customer, salesman, cash account, store
-- ...), the retail bills, bill kinds, loyal customers, gifts and offers.

CREATE TABLE RM_tblSetup (
    UserID nvarchar(50) NOT NULL PRIMARY KEY,
    RetailID nvarchar(50) NULL,
    ObjectID nvarchar(50) NULL,
    SalemanID nvarchar(50) NULL,
    CashAcctID nvarchar(50) NULL,
    PRTypeID nvarchar(50) NULL,
    JobID nvarchar(50) NULL,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    InvForm nvarchar(50) NULL,
    InvCode nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    IsPriceMatrix bit NOT NULL DEFAULT 0,
    IsLockedPrice bit NOT NULL DEFAULT 0,
    IsAllowLessZero bit NOT NULL DEFAULT 0
)
GO
-- The setup of the users matching @UserID ('%' from RM_frmSetup: every user, with defaults where none is set).
CREATE PROCEDURE RM_spSetup_Load @UserID nvarchar(50)
AS
    SELECT U.UserID, U.UserName, S.RetailID, S.ObjectID, S.SalemanID, S.CashAcctID, S.PRTypeID, S.JobID, S.StoreID, S.LocationID, S.InvForm,
        S.InvCode, S.InvSeri, S.MemoVN, ISNULL(S.IsPriceMatrix, 0) AS IsPriceMatrix, ISNULL(S.IsLockedPrice, 0) AS IsLockedPrice,
        ISNULL(S.IsAllowLessZero, 0) AS IsAllowLessZero
    FROM AP_tblUserList U LEFT JOIN RM_tblSetup S ON S.UserID = U.UserID
    WHERE (U.UserID LIKE @UserID) AND (U.IsGroup = 0)
    ORDER BY U.UserID
GO
CREATE PROCEDURE RM_spSetup_Save @UserID nvarchar(50), @RetailID nvarchar(50), @ObjectID nvarchar(50), @SalemanID nvarchar(50),
    @CashAcctID nvarchar(50), @PRTypeID nvarchar(50), @JobID nvarchar(50), @StoreID nvarchar(50), @LocationID nvarchar(50),
    @IsPriceMatrix bit, @IsLockedPrice bit, @IsAllowLessZero bit, @InvForm nvarchar(50), @InvCode nvarchar(50), @InvSeri nvarchar(50),
    @MemoVN nvarchar(500)
AS
BEGIN
    DELETE FROM RM_tblSetup WHERE UserID = @UserID
    INSERT INTO RM_tblSetup (UserID, RetailID, ObjectID, SalemanID, CashAcctID, PRTypeID, JobID, StoreID, LocationID, IsPriceMatrix,
        IsLockedPrice, IsAllowLessZero, InvForm, InvCode, InvSeri, MemoVN)
    VALUES (@UserID, @RetailID, @ObjectID, @SalemanID, @CashAcctID, @PRTypeID, @JobID, @StoreID, @LocationID, ISNULL(@IsPriceMatrix, 0),
        ISNULL(@IsLockedPrice, 0), ISNULL(@IsAllowLessZero, 0), @InvForm, @InvCode, @InvSeri, @MemoVN)
END
GO
-- Bill kinds (RMB) and which users sell under them with which walk-in customer.
CREATE TABLE RM_tblRetailList (
    RetailID nvarchar(50) NOT NULL PRIMARY KEY,
    RetailName nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE RM_tblRetailSetup (
    UserID nvarchar(50) NOT NULL,
    RetailID nvarchar(50) NOT NULL,
    ObjectID nvarchar(50) NULL,
    PRIMARY KEY (UserID, RetailID)
)
GO
CREATE PROCEDURE RM_spRetailSetup_Load @RetailID nvarchar(50)
AS
    SELECT U.UserID, U.UserName, S.ObjectID FROM AP_tblUserList U LEFT JOIN RM_tblRetailSetup S ON S.UserID = U.UserID AND S.RetailID = @RetailID
    WHERE (U.IsGroup = 0) ORDER BY U.UserID
GO
-- Retail bills (RI) are sales deliveries with IsBill; aliases G and S both name the bill, S in a subquery so that the
-- search bar's unqualified columns are its own.
CREATE PROCEDURE RM_spSellingItem_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM SI_tblSellingItem G WHERE EXISTS (SELECT 1 FROM SI_tblSellingItem S' + dbo.AP_fWhere(@Where, '',
        'G.IsBill = 1 AND G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' AND S.MRowID = G.MRowID) ORDER BY G.DocumentDate, G.DocumentID'
    EXEC sp_executesql @SQL, N'@SessionID nvarchar(50)', @SessionID = @SessionID
END
GO
CREATE PROCEDURE RM_spSellingItemDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.*, I.ItemName, I.InvUMID, I.VolUMID, I.iItem, I.IsColor, I.IsSize, I.IsFixedFactor, D.RowID AS SRowID FROM SI_tblSellingItemDetail D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.iRow
GO
-- Loyal customers (RMV).
CREATE TABLE RM_tblVIPList (
    VIPRowID nvarchar(50) NOT NULL PRIMARY KEY,
    VIPMobile nvarchar(50) NULL,
    VIPName nvarchar(100) NULL,
    VIPAddress nvarchar(500) NULL,
    VIPEmail nvarchar(250) NULL,
    VIPID nvarchar(50) NULL,
    VIPTypeID nvarchar(50) NULL,
    Birthday datetime NULL,
    BranchID nvarchar(50) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- The retail receipt finds its customer by mobile number or by row.
CREATE PROCEDURE RM_spVIPList_Find @VIPMobile nvarchar(50)
AS
    SELECT * FROM RM_tblVIPList WHERE (VIPMobile = @VIPMobile)
GO
CREATE PROCEDURE RM_spVIPList_Get @VIPRowID nvarchar(50)
AS
    SELECT * FROM RM_tblVIPList WHERE (VIPRowID = @VIPRowID)
GO
-- Gift programmes (RGIF): the items given and the customers; gifts given (ROF).
CREATE TABLE RM_tblGift (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    Date1 datetime NULL,
    Date2 datetime NULL,
    BranchID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE RM_tblGiftItem (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
CREATE TABLE RM_tblGiftObj (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    VIPRowID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE RM_spGift_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM RM_tblGift' + ISNULL(@Where, '') + ' ORDER BY Date1')
GO
CREATE PROCEDURE RM_spGiftItem_Load @MRowID nvarchar(50)
AS
    SELECT D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.Remarks FROM RM_tblGiftItem D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY D.ItemID
GO
CREATE PROCEDURE RM_spGiftObj_Load @MRowID nvarchar(50)
AS
    SELECT D.VIPRowID, V.VIPMobile, V.VIPName, D.Remarks FROM RM_tblGiftObj D LEFT JOIN RM_tblVIPList V ON V.VIPRowID = D.VIPRowID WHERE (D.MRowID = @MRowID) ORDER BY V.VIPName
GO
CREATE TABLE RM_tblOffer (
    MRowID nvarchar(50) NOT NULL PRIMARY KEY,
    GiftID nvarchar(50) NULL,
    OfferDate datetime NULL,
    BranchID nvarchar(50) NULL,
    MemoVN nvarchar(500) NULL,
    MemoEG nvarchar(500) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE RM_tblOfferDetail (
    RowID nvarchar(50) NOT NULL PRIMARY KEY,
    MRowID nvarchar(50) NULL,
    VIPRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE RM_spOffer_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM RM_tblOffer' + ISNULL(@Where, '') + ' ORDER BY OfferDate')
GO
CREATE PROCEDURE RM_spOfferDetail_Load @MRowID nvarchar(50)
AS
    SELECT D.VIPRowID, V.VIPMobile, V.VIPName, D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.Remarks FROM RM_tblOfferDetail D LEFT JOIN RM_tblVIPList V ON V.VIPRowID = D.VIPRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE (D.MRowID = @MRowID) ORDER BY V.VIPName
GO
-- Items to print barcodes for (RMC); @Where on the item list; iPrint, the labels of each, is typed in.
CREATE PROCEDURE RM_spBarcode @Where nvarchar(max) = ''
AS
    EXEC ('SELECT ItemID, ItemName, Barcode, InvUMID, CONVERT(decimal(28, 4), 1) AS InvQty, 0 AS iPrint FROM CF_tblItemList' + ISNULL(@Where, '') + ' ORDER BY ItemID')
GO
-- Bill kinds (RMB): Save as insert or update on the code; Del also drops the kind's user setup.
CREATE PROCEDURE RM_spRetailList_Save @RetailID nvarchar(50), @RetailName nvarchar(250), @IsLocked bit
AS
    IF EXISTS (SELECT 1 FROM RM_tblRetailList WHERE RetailID = @RetailID)
        UPDATE RM_tblRetailList SET RetailName = @RetailName, IsLocked = ISNULL(@IsLocked, 0) WHERE RetailID = @RetailID
    ELSE
        INSERT INTO RM_tblRetailList (RetailID, RetailName, IsLocked) VALUES (@RetailID, @RetailName, ISNULL(@IsLocked, 0))
GO
CREATE PROCEDURE RM_spRetailList_Del @RetailID nvarchar(50)
AS
BEGIN
    DELETE FROM RM_tblRetailSetup WHERE RetailID = @RetailID
    DELETE FROM RM_tblRetailList WHERE RetailID = @RetailID
END
GO
-- One user's walk-in customer under a bill kind (RM_frmRetailSetup, a row at a time).
CREATE PROCEDURE RM_spRetailSetup_Save @UserID nvarchar(50), @RetailID nvarchar(50), @ObjectID nvarchar(50)
AS
BEGIN
    DELETE FROM RM_tblRetailSetup WHERE UserID = @UserID AND RetailID = @RetailID
    IF ISNULL(@ObjectID, '') <> '' INSERT INTO RM_tblRetailSetup (UserID, RetailID, ObjectID) VALUES (@UserID, @RetailID, @ObjectID)
END
GO
-- Loyal customers: the list's Save (RMV) and the retail bill's, which keeps the customer's own VIPID.
CREATE PROCEDURE RM_spVIPList_Save @VIPRowID nvarchar(50), @VIPMobile nvarchar(50), @VIPName nvarchar(100), @Birthday datetime,
    @VIPAddress nvarchar(500), @VIPEmail nvarchar(250), @VIPID nvarchar(50), @VIPTypeID nvarchar(50), @BranchID nvarchar(50), @CreatorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM RM_tblVIPList WHERE VIPRowID = @VIPRowID)
        UPDATE RM_tblVIPList SET VIPMobile = @VIPMobile, VIPName = @VIPName, Birthday = @Birthday, VIPAddress = @VIPAddress, VIPEmail = @VIPEmail,
            VIPID = @VIPID, VIPTypeID = @VIPTypeID WHERE VIPRowID = @VIPRowID
    ELSE
        INSERT INTO RM_tblVIPList (VIPRowID, VIPMobile, VIPName, Birthday, VIPAddress, VIPEmail, VIPID, VIPTypeID, BranchID, CreatorID)
        VALUES (@VIPRowID, @VIPMobile, @VIPName, @Birthday, @VIPAddress, @VIPEmail, @VIPID, @VIPTypeID, @BranchID, @CreatorID)
GO
CREATE PROCEDURE RM_spVIPList_Insert @VIPRowID nvarchar(50), @VIPMobile nvarchar(50), @VIPName nvarchar(100), @Birthday datetime,
    @VIPAddress nvarchar(500), @VIPEmail nvarchar(250), @VIPTypeID nvarchar(50), @BranchID nvarchar(50), @CreatorID nvarchar(50)
AS
    IF EXISTS (SELECT 1 FROM RM_tblVIPList WHERE VIPRowID = @VIPRowID)
        UPDATE RM_tblVIPList SET VIPMobile = @VIPMobile, VIPName = @VIPName, Birthday = @Birthday, VIPAddress = @VIPAddress, VIPEmail = @VIPEmail,
            VIPTypeID = @VIPTypeID WHERE VIPRowID = @VIPRowID
    ELSE
        INSERT INTO RM_tblVIPList (VIPRowID, VIPMobile, VIPName, Birthday, VIPAddress, VIPEmail, VIPTypeID, BranchID, CreatorID)
        VALUES (@VIPRowID, @VIPMobile, @VIPName, @Birthday, @VIPAddress, @VIPEmail, @VIPTypeID, @BranchID, @CreatorID)
GO
CREATE PROCEDURE RM_spVIPList_Del @VIPRowID nvarchar(50)
AS
    DELETE FROM RM_tblVIPList WHERE VIPRowID = @VIPRowID
GO
-- Gift programmes (RGIF): the items and customers staged under @SessionID replace the programme's.
CREATE TABLE RM_tblGiftItemTmp (
    SessionID nvarchar(50) NOT NULL,
    ItemID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
CREATE TABLE RM_tblGiftObjTmp (
    SessionID nvarchar(50) NOT NULL,
    VIPRowID nvarchar(50) NULL,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE RM_spGiftItemTmp_Save @ItemID nvarchar(50), @InvQty decimal(28, 4), @Remarks nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO RM_tblGiftItemTmp (SessionID, ItemID, InvQty, Remarks) VALUES (@SessionID, @ItemID, ISNULL(@InvQty, 0), @Remarks)
GO
CREATE PROCEDURE RM_spGiftObjTmp_Save @VIPRowID nvarchar(50), @Remarks nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO RM_tblGiftObjTmp (SessionID, VIPRowID, Remarks) VALUES (@SessionID, @VIPRowID, @Remarks)
GO
CREATE PROCEDURE RM_spGift_Save @MRowID nvarchar(50), @Date1 datetime, @Date2 datetime, @MemoVN nvarchar(500), @MemoEG nvarchar(500),
    @BranchID nvarchar(50), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM RM_tblGift WHERE MRowID = @MRowID)
        UPDATE RM_tblGift SET Date1 = @Date1, Date2 = @Date2, MemoVN = @MemoVN, MemoEG = @MemoEG, BranchID = @BranchID WHERE MRowID = @MRowID
    ELSE
        INSERT INTO RM_tblGift (MRowID, Date1, Date2, MemoVN, MemoEG, BranchID, CreatorID) VALUES (@MRowID, @Date1, @Date2, @MemoVN, @MemoEG, @BranchID, @CreatorID)
    DELETE FROM RM_tblGiftItem WHERE MRowID = @MRowID
    DELETE FROM RM_tblGiftObj WHERE MRowID = @MRowID
    INSERT INTO RM_tblGiftItem (RowID, MRowID, ItemID, InvQty, Remarks)
    SELECT NEWID(), @MRowID, ItemID, InvQty, Remarks FROM RM_tblGiftItemTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    INSERT INTO RM_tblGiftObj (RowID, MRowID, VIPRowID, Remarks)
    SELECT NEWID(), @MRowID, VIPRowID, Remarks FROM RM_tblGiftObjTmp WHERE SessionID = @SessionID AND ISNULL(VIPRowID, '') <> ''
    DELETE FROM RM_tblGiftItemTmp WHERE SessionID = @SessionID
    DELETE FROM RM_tblGiftObjTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE RM_spGift_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM RM_tblGiftItem WHERE MRowID = @MRowID
    DELETE FROM RM_tblGiftObj WHERE MRowID = @MRowID
    DELETE FROM RM_tblGift WHERE MRowID = @MRowID
END
GO
-- A programme's print: the programme in [z<OutputName>_RM_tmpGift], its items in [..1], its customers in [..2].
CREATE PROCEDURE RM_spGift_Prt @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_RM_tmpGift'
    SELECT G.MRowID, G.Date1, G.Date2, G.BranchID, B.BranchName, G.MemoVN, G.MemoEG INTO #Gift
    FROM RM_tblGift G LEFT JOIN AP_tblBranchList B ON B.BranchID = G.BranchID WHERE G.MRowID = @MRowID
    SELECT D.MRowID, D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.Remarks INTO #GiftItem
    FROM RM_tblGiftItem D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE D.MRowID = @MRowID
    SELECT D.MRowID, D.VIPRowID, V.VIPMobile, V.VIPName, V.VIPAddress, D.Remarks INTO #GiftObj
    FROM RM_tblGiftObj D LEFT JOIN RM_tblVIPList V ON V.VIPRowID = D.VIPRowID WHERE D.MRowID = @MRowID
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '1]')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '2]')
    EXEC ('SELECT * INTO [' + @T + '] FROM #Gift')
    EXEC ('SELECT * INTO [' + @T + '1] FROM #GiftItem ORDER BY ItemID')
    EXEC ('SELECT * INTO [' + @T + '2] FROM #GiftObj ORDER BY VIPName')
    DROP TABLE #Gift
    DROP TABLE #GiftItem
    DROP TABLE #GiftObj
END
GO
-- Gifts given (ROF): the lines staged under @SessionID replace the offer's.
CREATE TABLE RM_tblOfferDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    OfferDate datetime NULL,
    VIPRowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL
)
GO
CREATE PROCEDURE RM_spOfferDetailTmp_Save @VIPRowID nvarchar(50), @ItemID nvarchar(50), @InvQty decimal(28, 4), @Remarks nvarchar(500), @SessionID nvarchar(50)
AS
    INSERT INTO RM_tblOfferDetailTmp (SessionID, VIPRowID, ItemID, InvQty, Remarks) VALUES (@SessionID, @VIPRowID, @ItemID, ISNULL(@InvQty, 0), @Remarks)
GO
CREATE PROCEDURE RM_spOffer_Save @MRowID nvarchar(50), @GiftID nvarchar(50), @OfferDate datetime, @MemoVN nvarchar(500), @MemoEG nvarchar(500),
    @BranchID nvarchar(50), @CreatorID nvarchar(50), @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    IF EXISTS (SELECT 1 FROM RM_tblOffer WHERE MRowID = @MRowID)
        UPDATE RM_tblOffer SET GiftID = @GiftID, OfferDate = @OfferDate, MemoVN = @MemoVN, MemoEG = @MemoEG, BranchID = @BranchID WHERE MRowID = @MRowID
    ELSE
        INSERT INTO RM_tblOffer (MRowID, GiftID, OfferDate, MemoVN, MemoEG, BranchID, CreatorID) VALUES (@MRowID, @GiftID, @OfferDate, @MemoVN, @MemoEG, @BranchID, @CreatorID)
    DELETE FROM RM_tblOfferDetail WHERE MRowID = @MRowID
    INSERT INTO RM_tblOfferDetail (RowID, MRowID, VIPRowID, ItemID, InvQty, Remarks)
    SELECT NEWID(), @MRowID, VIPRowID, ItemID, InvQty, Remarks FROM RM_tblOfferDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM RM_tblOfferDetailTmp WHERE SessionID = @SessionID
END
GO
CREATE PROCEDURE RM_spOffer_Del @MRowID nvarchar(50)
AS
BEGIN
    DELETE FROM RM_tblOfferDetail WHERE MRowID = @MRowID
    DELETE FROM RM_tblOffer WHERE MRowID = @MRowID
END
GO
-- An offer's print: the offer in [z<OutputName>_RM_tmpOffer], the customers and items given in [..1].
CREATE PROCEDURE RM_spOffer_Prt @MRowID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_RM_tmpOffer'
    SELECT O.MRowID, O.GiftID, G.MemoVN AS GiftMemoVN, O.OfferDate, O.BranchID, B.BranchName, O.MemoVN, O.MemoEG INTO #Offer
    FROM RM_tblOffer O LEFT JOIN RM_tblGift G ON G.MRowID = O.GiftID LEFT JOIN AP_tblBranchList B ON B.BranchID = O.BranchID WHERE O.MRowID = @MRowID
    SELECT D.MRowID, D.VIPRowID, V.VIPMobile, V.VIPName, D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.Remarks INTO #OfferDetail
    FROM RM_tblOfferDetail D LEFT JOIN RM_tblVIPList V ON V.VIPRowID = D.VIPRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID WHERE D.MRowID = @MRowID
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '1]')
    EXEC ('SELECT * INTO [' + @T + '] FROM #Offer')
    EXEC ('SELECT * INTO [' + @T + '1] FROM #OfferDetail ORDER BY VIPName')
    DROP TABLE #Offer
    DROP TABLE #OfferDetail
END
GO
-- The gift picker (RM_frmOfferGift): @IsVIP 1 the programme's customers to tick (Selected), IsOffered when an offer of the
-- programme gave them a gift already; 0 its gift items.
CREATE PROCEDURE RM_spOfferGift @MRowID nvarchar(50), @IsVIP bit
AS
    IF @IsVIP = 1
        SELECT CONVERT(bit, 0) AS Selected, D.VIPRowID, V.VIPMobile, V.VIPName, V.VIPAddress, CONVERT(bit, CASE WHEN EXISTS (SELECT 1 FROM RM_tblOfferDetail X
            INNER JOIN RM_tblOffer O ON O.MRowID = X.MRowID WHERE O.GiftID = @MRowID AND X.VIPRowID = D.VIPRowID) THEN 1 ELSE 0 END) AS IsOffered,
            D.Remarks
        FROM RM_tblGiftObj D LEFT JOIN RM_tblVIPList V ON V.VIPRowID = D.VIPRowID WHERE D.MRowID = @MRowID ORDER BY V.VIPName
    ELSE
        SELECT D.ItemID, I.ItemName, I.InvUMID, D.InvQty FROM RM_tblGiftItem D LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        WHERE D.MRowID = @MRowID ORDER BY D.ItemID
GO
-- What one customer was given under a programme (RM_clsGiftOffer): the lines read, and those staged under @SessionID
-- written back as the programme's offers, one offer a date.
CREATE PROCEDURE RM_spGiftOffer_Get @MRowID nvarchar(50), @VIPRowID nvarchar(50)
AS
    SELECT O.OfferDate, D.VIPRowID, D.ItemID, I.ItemName, I.InvUMID, D.InvQty, D.Remarks FROM RM_tblOffer O INNER JOIN RM_tblOfferDetail D ON D.MRowID = O.MRowID
        LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE O.GiftID = @MRowID AND D.VIPRowID = @VIPRowID ORDER BY O.OfferDate
GO
CREATE PROCEDURE RM_spGiftOfferTmp_Save @OfferDate datetime, @VIPRowID nvarchar(50), @ItemID nvarchar(50), @InvQty decimal(28, 4), @Remarks nvarchar(500),
    @SessionID nvarchar(50)
AS
    INSERT INTO RM_tblOfferDetailTmp (SessionID, OfferDate, VIPRowID, ItemID, InvQty, Remarks)
    VALUES (@SessionID, @OfferDate, @VIPRowID, @ItemID, ISNULL(@InvQty, 0), @Remarks)
GO
CREATE PROCEDURE RM_spGiftOffer_Save @MRowID nvarchar(50), @VIPRowID nvarchar(50), @SessionID nvarchar(50)
AS
BEGIN
    DELETE FROM RM_tblOfferDetail WHERE VIPRowID = @VIPRowID AND MRowID IN (SELECT MRowID FROM RM_tblOffer WHERE GiftID = @MRowID)
    INSERT INTO RM_tblOffer (MRowID, GiftID, OfferDate, BranchID)
    SELECT NEWID(), @MRowID, T.OfferDate, G.BranchID FROM (SELECT DISTINCT OfferDate FROM RM_tblOfferDetailTmp WHERE SessionID = @SessionID) T
        INNER JOIN RM_tblGift G ON G.MRowID = @MRowID
    WHERE NOT EXISTS (SELECT 1 FROM RM_tblOffer O WHERE O.GiftID = @MRowID AND O.OfferDate = T.OfferDate)
    INSERT INTO RM_tblOfferDetail (RowID, MRowID, VIPRowID, ItemID, InvQty, Remarks)
    SELECT NEWID(), O.MRowID, @VIPRowID, T.ItemID, T.InvQty, T.Remarks FROM RM_tblOfferDetailTmp T
        INNER JOIN RM_tblOffer O ON O.GiftID = @MRowID AND O.OfferDate = T.OfferDate
    WHERE T.SessionID = @SessionID AND ISNULL(T.ItemID, '') <> ''
    DELETE FROM RM_tblOfferDetailTmp WHERE SessionID = @SessionID
END
GO
-- The retail bill (RI): its lines staged under @SessionID, then the bill saved as a sales delivery (SI_tblSellingItem, IsBill)
-- with those lines, in the base currency, and posted as a delivery is (its stock issue and journal).
CREATE TABLE RM_tblSellingItemDetailTmp (
    SessionID nvarchar(50) NOT NULL,
    RowID nvarchar(50) NULL,
    ItemID nvarchar(50) NULL,
    ColorID nvarchar(50) NULL,
    ItemSize int NOT NULL DEFAULT 0,
    StoreID nvarchar(50) NULL,
    LocationID nvarchar(50) NULL,
    ItemSeri nvarchar(50) NULL,
    InvQty decimal(28, 4) NOT NULL DEFAULT 0,
    InvUnit decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtBefDisc decimal(28, 4) NOT NULL DEFAULT 0,
    DiscPercent decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtDisc decimal(28, 4) NOT NULL DEFAULT 0,
    VATID nvarchar(50) NULL,
    BaseAmtBefVAT decimal(28, 4) NOT NULL DEFAULT 0,
    BaseAmtVAT decimal(28, 4) NOT NULL DEFAULT 0,
    InvCost decimal(28, 4) NOT NULL DEFAULT 0,
    AmtCost decimal(28, 4) NOT NULL DEFAULT 0,
    InvAcctID nvarchar(50) NULL,
    CostAcctID nvarchar(50) NULL,
    SaleAcctID nvarchar(50) NULL,
    DiscAcctID nvarchar(50) NULL,
    IsBuy bit NOT NULL DEFAULT 0,
    Remarks nvarchar(500) NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
CREATE PROCEDURE RM_spSellingItemDetailTmp_Save @SRowID nvarchar(50), @ItemID nvarchar(50), @ColorID nvarchar(50), @ItemSize int, @StoreID nvarchar(50),
    @LocationID nvarchar(50), @ItemSeri nvarchar(50), @InvQty decimal(28, 4), @InvUnit decimal(28, 4), @BaseAmtBefDisc decimal(28, 4),
    @DiscPercent decimal(28, 4), @BaseAmtDisc decimal(28, 4), @VATID nvarchar(50), @BaseAmtBefVAT decimal(28, 4), @BaseAmtVAT decimal(28, 4),
    @InvCost decimal(28, 4), @AmtCost decimal(28, 4), @InvAcctID nvarchar(50), @CostAcctID nvarchar(50), @SaleAcctID nvarchar(50),
    @DiscAcctID nvarchar(50), @IsBuy bit, @Remarks nvarchar(500), @iRow int, @SessionID nvarchar(50)
AS
    INSERT INTO RM_tblSellingItemDetailTmp (SessionID, RowID, ItemID, ColorID, ItemSize, StoreID, LocationID, ItemSeri, InvQty, InvUnit, BaseAmtBefDisc,
        DiscPercent, BaseAmtDisc, VATID, BaseAmtBefVAT, BaseAmtVAT, InvCost, AmtCost, InvAcctID, CostAcctID, SaleAcctID, DiscAcctID, IsBuy, Remarks, iRow)
    VALUES (@SessionID, ISNULL(NULLIF(@SRowID, ''), NEWID()), @ItemID, @ColorID, ISNULL(@ItemSize, 0), @StoreID, @LocationID,
        @ItemSeri, ISNULL(@InvQty, 0), ISNULL(@InvUnit, 0), ISNULL(@BaseAmtBefDisc, 0), ISNULL(@DiscPercent, 0), ISNULL(@BaseAmtDisc, 0), @VATID,
        ISNULL(@BaseAmtBefVAT, 0), ISNULL(@BaseAmtVAT, 0), ISNULL(@InvCost, 0), ISNULL(@AmtCost, 0), @InvAcctID, @CostAcctID, @SaleAcctID, @DiscAcctID,
        ISNULL(@IsBuy, 0), @Remarks, ISNULL(@iRow, 0))
GO
CREATE PROCEDURE RM_spSellingItem_Save @MRowID nvarchar(50), @DocumentID nvarchar(50), @DocumentDate datetime, @MemoVN nvarchar(500), @MemoEG nvarchar(500),
    @OrglID nvarchar(10), @OrglRate decimal(28, 4), @ObjectID nvarchar(50), @SalesmanID nvarchar(50), @DebtAcctID nvarchar(50), @VATAcctID nvarchar(50),
    @VATCostAcctID nvarchar(50), @JobID nvarchar(50), @CostID nvarchar(50), @ACode1ID nvarchar(50), @ACode2ID nvarchar(50), @ACode3ID nvarchar(50),
    @ACode4ID nvarchar(50), @ACode5ID nvarchar(50), @ProfileID nvarchar(50), @BranchID nvarchar(50), @TransID nvarchar(50), @InvForm nvarchar(50),
    @InvCode nvarchar(50), @InvSeri nvarchar(50), @InvNo nvarchar(50), @InvValue decimal(28, 4), @InvDate datetime, @InvName nvarchar(250),
    @InvAddress nvarchar(500), @TaxCode nvarchar(50), @InvBuyer nvarchar(250), @InvRemarks nvarchar(500), @InvMode nvarchar(50), @VIPRowID nvarchar(50),
    @BasePayAmt decimal(28, 4), @BaseChangeAmt decimal(28, 4), @RetailID nvarchar(50), @ShiftID nvarchar(50), @IsST bit, @IsNoneVAT bit, @IsVATCost bit,
    @IsFixedCost bit, @IsBill bit, @iData tinyint, @iApp tinyint, @iStatus tinyint, @AutomaticText nvarchar(500), @CreatorID nvarchar(50),
    @iSave tinyint, @SessionID nvarchar(50)
AS
BEGIN
    DECLARE @PeriodID nvarchar(7)
    SELECT TOP 1 @PeriodID = PeriodID FROM AP_tblPeriodList WHERE @DocumentDate BETWEEN Date1 AND Date2
    DELETE FROM SI_tblSellingItem WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingItem (MRowID, StampID, DocumentID, DocumentDate, DebtDate, PeriodID, TransID, MemoVN, MemoEG, OrglID, OrglRate, ObjectID,
        CusObjectID, InvObjectID, SalesmanID, DebtAcctID, VATAcctID, VATCostAcctID, JobID, CostID, ACode1ID, ACode2ID, ACode3ID, ACode4ID, ACode5ID,
        ProfileID, BranchID, InvForm, InvCode, InvSeri, InvNo, InvValue, InvDate, InvName, InvAddress, TaxCode, InvBuyer, InvRemarks, InvMode, VIPRowID,
        BasePayAmt, BaseChangeAmt, RetailID, ShiftID, AutomaticText, iData, iApp, iStatus, IsBill, IsST, IsNoneVAT, IsVATCost, IsFixedCost, CreatorID)
    VALUES (@MRowID, NEWID(), @DocumentID, @DocumentDate, @DocumentDate, @PeriodID, @TransID, @MemoVN, @MemoEG, @OrglID, ISNULL(@OrglRate, 1), @ObjectID,
        @ObjectID, @ObjectID, @SalesmanID, @DebtAcctID, @VATAcctID, @VATCostAcctID, @JobID, @CostID, @ACode1ID, @ACode2ID, @ACode3ID, @ACode4ID, @ACode5ID,
        @ProfileID, @BranchID, @InvForm, @InvCode, @InvSeri, @InvNo, ISNULL(@InvValue, 0), @InvDate, @InvName, @InvAddress, @TaxCode, @InvBuyer, @InvRemarks,
        @InvMode, @VIPRowID, ISNULL(@BasePayAmt, 0), ISNULL(@BaseChangeAmt, 0), @RetailID, @ShiftID, @AutomaticText, ISNULL(@iData, 1), ISNULL(@iApp, 0),
        ISNULL(@iStatus, 0), ISNULL(@IsBill, 1), ISNULL(@IsST, 0), ISNULL(@IsNoneVAT, 0), ISNULL(@IsVATCost, 0), ISNULL(@IsFixedCost, 0), @CreatorID)
    DELETE FROM SI_tblSellingItemDetail WHERE MRowID = @MRowID
    INSERT INTO SI_tblSellingItemDetail (RowID, MRowID, ItemID, ColorID, ItemSize, StoreID, LocationID, ItemSeri, InvQty, InvUnit, OrglAmtBefDisc,
        BaseAmtBefDisc, DiscPercent, OrglAmtDisc, BaseAmtDisc, VATID, OrglAmtBefVAT, BaseAmtBefVAT, OrglAmtVAT, BaseAmtVAT, OrglAmtAftVAT, BaseAmtAftVAT,
        InvCost, AmtCost, InvAcctID, CostAcctID, SaleAcctID, DiscAcctID, IsBuy, Remarks, iRow)
    SELECT RowID, @MRowID, ItemID, ColorID, ItemSize, StoreID, LocationID, ItemSeri, InvQty, InvUnit, BaseAmtBefDisc, BaseAmtBefDisc, DiscPercent,
        BaseAmtDisc, BaseAmtDisc, VATID, BaseAmtBefVAT, BaseAmtBefVAT, BaseAmtVAT, BaseAmtVAT, BaseAmtBefVAT + BaseAmtVAT, BaseAmtBefVAT + BaseAmtVAT,
        InvCost, AmtCost, InvAcctID, CostAcctID, SaleAcctID, DiscAcctID, IsBuy, Remarks, iRow
    FROM RM_tblSellingItemDetailTmp WHERE SessionID = @SessionID AND ISNULL(ItemID, '') <> ''
    DELETE FROM RM_tblSellingItemDetailTmp WHERE SessionID = @SessionID
    EXEC SI_spSellingItem_Post @MRowID
    -- The bill's debt, as its date's postings list them (DM_tblDebtList), for its receipt to settle.
    EXEC GJ_spJournalEntry_Post @MRowID, @DocumentDate, @DocumentDate, 0
END
GO
-- The bill's keypad (a scanned or typed code): a loyal customer's mobile or card number gives that customer (iType 1);
-- else the item of that barcode or code gives one line of @InvQty, with its output VAT and stock account (iType 0).
CREATE PROCEDURE RM_spSellingItemDetail_BC @ItemSeri nvarchar(50), @InvQty decimal(28, 4)
AS
    IF EXISTS (SELECT 1 FROM RM_tblVIPList WHERE VIPMobile = @ItemSeri OR VIPID = @ItemSeri)
        SELECT TOP 1 CONVERT(tinyint, 1) AS iType, VIPRowID FROM RM_tblVIPList WHERE VIPMobile = @ItemSeri OR VIPID = @ItemSeri
    ELSE
        SELECT TOP 1 CONVERT(tinyint, 0) AS iType, CONVERT(nvarchar(50), NEWID()) AS RowID, I.ItemID, I.ItemName, I.InvUMID, I.VolUMID, I.iItem,
            I.IsColor, I.IsSize, I.IsFixedFactor, I.IsSeri, CASE WHEN I.IsSeri = 1 AND I.ItemID <> @ItemSeri AND ISNULL(I.Barcode, '') <> @ItemSeri
            THEN @ItemSeri END AS ItemSeri, CONVERT(nvarchar(50), NULL) AS ColorID, 0 AS ItemSize, ISNULL(@InvQty, 1) AS InvQty,
            CONVERT(decimal(28, 4), 0) AS InvUnit, CONVERT(decimal(28, 4), 0) AS BaseAmtBefDisc, CONVERT(decimal(28, 4), 0) AS DiscPercent,
            CONVERT(decimal(28, 4), 0) AS BaseAmtDisc, CONVERT(decimal(28, 4), 0) AS BaseAmtBefVAT, CONVERT(decimal(28, 4), 0) AS BaseAmtVAT,
            CONVERT(decimal(28, 4), 0) AS BaseAmtAftVAT, CONVERT(decimal(28, 4), 0) AS InvCost, CONVERT(decimal(28, 4), 0) AS AmtCost,
            CONVERT(bit, 0) AS IsBuy, I.OutVATID AS VATID, I.InvAcctID, CONVERT(nvarchar(50), NULL) AS CostAcctID,
            CONVERT(nvarchar(50), NULL) AS SaleAcctID, CONVERT(nvarchar(50), NULL) AS DiscAcctID, CONVERT(nvarchar(50), NULL) AS StoreID
        FROM CF_tblItemList I WHERE (I.Barcode = @ItemSeri OR I.ItemID = @ItemSeri) AND I.IsLocked = 0
GO
-- Where a serial number went (RMF): the retail bills and deliveries whose lines carry it.
CREATE PROCEDURE RM_spSeriFind @ItemSeri nvarchar(50)
AS
    SELECT G.MRowID, G.TransID, CONVERT(bit, 0) AS IsImport, G.DocumentID, G.DocumentDate, G.BranchID, G.CusObjectID AS ObjectID, G.InvName,
        D.ItemID, I.ItemName, D.ItemSeri, D.InvQty, D.BaseAmtAftVAT
    FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
    WHERE D.ItemSeri LIKE @ItemSeri ORDER BY G.DocumentDate, G.DocumentID
GO
-- The retail lines (RY01 detail, RY02 summary; the layouts group them) of the bills dated @Date1 to @Date2 of the branches,
-- shifts and item groups picked under @SessionID (none or every group picked: items of no group too), the items matching
-- @ItemID and the cashiers matching @CreatorID; into [z<OutputName>_RM_tmpRetailReport].
CREATE PROCEDURE RM_rptRetailReport @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ItemID nvarchar(50) = '%', @CreatorID nvarchar(50) = '%',
    @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @IsGrp bit
    SET @T = 'z' + @OutputName + '_RM_tmpRetailReport'
    SET @IsGrp = dbo.CF_fIsItemGrpPicked(@SessionID)
    SELECT G.BranchID, G.MRowID, G.DocumentID, G.DocumentDate, G.ShiftID, G.RetailID, G.CreatorID, G.CusObjectID AS ObjectID, G.InvName, V.VIPName,
        V.VIPMobile, D.iRow, D.ItemID, I.ItemName, I.InvUMID, I.ItemGrpID, D.StoreID, D.ItemSeri, D.InvQty, D.InvUnit, D.BaseAmtBefDisc, D.DiscPercent,
        D.BaseAmtDisc, D.BaseAmtBefVAT, D.BaseAmtVAT, D.BaseAmtAftVAT, D.AmtCost
    INTO #Retail FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblItemList I ON I.ItemID = D.ItemID
        LEFT JOIN RM_tblVIPList V ON V.VIPRowID = G.VIPRowID
    WHERE (G.IsBill = 1) AND (CONVERT(date, G.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)) AND (D.ItemID LIKE ISNULL(@ItemID, '%'))
        AND (ISNULL(G.CreatorID, '') LIKE ISNULL(@CreatorID, '%'))
        AND G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND G.ShiftID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ShiftID')
        AND (@IsGrp = 0 OR I.ItemGrpID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ItemGrpID'))
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('SELECT * INTO [' + @T + '] FROM #Retail ORDER BY BranchID, DocumentDate, DocumentID, iRow')
    DROP TABLE #Retail
END
GO
-- The bills' takings (RY03) dated @Date1 to @Date2 of the branches and shifts picked under @SessionID and the cashiers
-- matching @CreatorID: each bill's amount, what the customer paid, the change and the cash the bill's receipts and payments
-- took; @iOption 1 one row a bill, else one row a day, shift and cashier. Into [z<OutputName>_RM_tmpRetailReceipt].
CREATE PROCEDURE RM_rptRetailReceipt @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @CreatorID nvarchar(50) = '%', @iOption int = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300)
    SET @T = 'z' + @OutputName + '_RM_tmpRetailReceipt'
    SELECT G.BranchID, G.MRowID, G.DocumentID, CONVERT(date, G.DocumentDate) AS DocumentDate, G.ShiftID, G.RetailID, G.CreatorID, G.InvName,
        (SELECT ISNULL(SUM(D.BaseAmtAftVAT), 0) FROM SI_tblSellingItemDetail D WHERE D.MRowID = G.MRowID) AS BaseAmtAftVAT, G.BasePayAmt, G.BaseChangeAmt,
        (SELECT ISNULL(SUM(CASE WHEN C.TransID = 'PV' THEN -C.BaseAmt ELSE C.BaseAmt END), 0) FROM CB_tblPRVoucher C
            INNER JOIN CB_tblPRVoucherDetail X ON X.MRowID = C.MRowID WHERE X.RefID = G.MRowID) AS CashAmt
    INTO #Receipt FROM SI_tblSellingItem G
    WHERE (G.IsBill = 1) AND (CONVERT(date, G.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2))
        AND (ISNULL(G.CreatorID, '') LIKE ISNULL(@CreatorID, '%'))
        AND G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND G.ShiftID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ShiftID')
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    IF @iOption = 1
        EXEC ('SELECT * INTO [' + @T + '] FROM #Receipt ORDER BY BranchID, DocumentDate, DocumentID')
    ELSE
        EXEC ('SELECT BranchID, DocumentDate, ShiftID, CreatorID, COUNT(*) AS iBill, SUM(BaseAmtAftVAT) AS BaseAmtAftVAT, SUM(BasePayAmt) AS BasePayAmt, '
            + 'SUM(BaseChangeAmt) AS BaseChangeAmt, SUM(CashAmt) AS CashAmt INTO [' + @T + '] FROM #Receipt GROUP BY BranchID, DocumentDate, ShiftID, CreatorID '
            + 'ORDER BY BranchID, DocumentDate, ShiftID, CreatorID')
    DROP TABLE #Receipt
END
GO
-- The receipts and payments (RY04) dated @Date1 to @Date2, of kind @iData, of the branches, cash accounts and shifts picked
-- under @SessionID and the objects matching @ObjectID: each voucher line in [z<OutputName>_RM_tmpJournalPR1], each cash
-- account's receipts, payments and their difference in [..2]. Every shift picked (the selector's "all") takes the vouchers of
-- no shift as well, as the cash screens make them.
CREATE PROCEDURE RM_rptJournalPR @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @ObjectID nvarchar(50) = '%', @iData tinyint = 1,
    @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @IsShift bit
    SET @T = 'z' + @OutputName + '_RM_tmpJournalPR'
    SET @IsShift = CASE WHEN (SELECT COUNT(*) FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ShiftID')
        IN (0, (SELECT COUNT(*) FROM HC_tblShiftList)) THEN 0 ELSE 1 END
    SELECT G.BranchID, G.MRowID, G.TransID, G.DocumentID, G.DocumentDate, G.ShiftID, G.CashAcctID, G.PRTypeID, G.Payer, G.MemoVN, D.ObjectID, O.ObjectName,
        D.OffAcctID1, D.RefID, CASE WHEN G.TransID = 'PV' THEN CONVERT(decimal(28, 4), 0) ELSE D.BaseAmt END AS ReceiptAmt, CASE WHEN G.TransID = 'PV' THEN D.BaseAmt ELSE 0 END AS PaymentAmt
    INTO #JournalPR FROM CB_tblPRVoucher G INNER JOIN CB_tblPRVoucherDetail D ON D.MRowID = G.MRowID LEFT JOIN CF_tblObjectList O ON O.ObjectID = D.ObjectID
    WHERE (G.TransID IN ('RV', 'PV')) AND (G.iData = @iData) AND (CONVERT(date, G.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2))
        AND (ISNULL(D.ObjectID, '') LIKE ISNULL(NULLIF(@ObjectID, ''), '%'))
        AND G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND G.CashAcctID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'CashAcctID')
        AND (@IsShift = 0 OR ISNULL(G.ShiftID, '') IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'ShiftID'))
    EXEC ('DROP TABLE IF EXISTS [' + @T + '1]')
    EXEC ('DROP TABLE IF EXISTS [' + @T + '2]')
    EXEC ('SELECT * INTO [' + @T + '1] FROM #JournalPR ORDER BY BranchID, DocumentDate, TransID, DocumentID')
    EXEC ('SELECT J.CashAcctID, A.AccountName, SUM(J.ReceiptAmt) AS ReceiptAmt, SUM(J.PaymentAmt) AS PaymentAmt, SUM(J.ReceiptAmt - J.PaymentAmt) AS BalAmt '
        + 'INTO [' + @T + '2] FROM #JournalPR J LEFT JOIN CF_tblAccountList A ON A.AccountID = J.CashAcctID GROUP BY J.CashAcctID, A.AccountName ORDER BY J.CashAcctID')
    DROP TABLE #JournalPR
END
GO
-- The loyal customers of the branches picked under @SessionID whose birthday falls from @Date1 to @Date2 (day and month),
-- with the bills they had and their amount over those dates (RY05); into [z<OutputName>_RM_tmpBirhday].
CREATE PROCEDURE RM_rptBirhday @SessionID nvarchar(50), @Date1 datetime, @Date2 datetime, @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @MD1 int, @MD2 int
    SET @T = 'z' + @OutputName + '_RM_tmpBirhday'
    SET @MD1 = MONTH(@Date1) * 100 + DAY(@Date1)
    SET @MD2 = MONTH(@Date2) * 100 + DAY(@Date2)
    SELECT V.VIPRowID, V.VIPMobile, V.VIPName, V.Birthday, V.VIPAddress, V.VIPEmail, V.VIPTypeID, V.BranchID,
        (SELECT COUNT(*) FROM SI_tblSellingItem G WHERE G.VIPRowID = V.VIPRowID AND G.IsBill = 1
            AND CONVERT(date, G.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)) AS iBill,
        (SELECT ISNULL(SUM(D.BaseAmtAftVAT), 0) FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItemDetail D ON D.MRowID = G.MRowID
            WHERE G.VIPRowID = V.VIPRowID AND G.IsBill = 1 AND CONVERT(date, G.DocumentDate) BETWEEN CONVERT(date, @Date1) AND CONVERT(date, @Date2)) AS BaseAmtAftVAT
    INTO #Birthday FROM RM_tblVIPList V
    WHERE (V.Birthday IS NOT NULL) AND V.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = 'BranchID')
        AND ((@MD1 <= @MD2 AND MONTH(V.Birthday) * 100 + DAY(V.Birthday) BETWEEN @MD1 AND @MD2)
            OR (@MD1 > @MD2 AND (MONTH(V.Birthday) * 100 + DAY(V.Birthday) >= @MD1 OR MONTH(V.Birthday) * 100 + DAY(V.Birthday) <= @MD2))
            OR DATEDIFF(day, @Date1, @Date2) >= 365)
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('SELECT * INTO [' + @T + '] FROM #Birthday ORDER BY MONTH(Birthday), DAY(Birthday), VIPName')
    DROP TABLE #Birthday
END
GO
-- The barcode labels (RMC): each item staged under @SessionID (AP_ItemList, InvQty labels) repeated once a label, into
-- [z<OutputName>_RM_tmpBarcode].
CREATE PROCEDURE RM_rptBarcode @SessionID nvarchar(50), @OutputName nvarchar(100)
AS
BEGIN
    DECLARE @T nvarchar(300), @n int, @Max int
    SET @T = 'z' + @OutputName + '_RM_tmpBarcode'
    CREATE TABLE #Barcode (ItemID nvarchar(50), ItemName nvarchar(250), Barcode nvarchar(50), InvUMID nvarchar(50), iLabel int)
    SELECT @Max = MAX(InvQty) FROM AP_tblItemList WHERE SessionID = @SessionID
    SET @n = 1
    WHILE @n <= ISNULL(@Max, 0)
    BEGIN
        INSERT INTO #Barcode (ItemID, ItemName, Barcode, InvUMID, iLabel)
        SELECT L.ItemID, I.ItemName, ISNULL(NULLIF(I.Barcode, ''), L.ItemID), I.InvUMID, @n FROM AP_tblItemList L INNER JOIN CF_tblItemList I ON I.ItemID = L.ItemID
        WHERE L.SessionID = @SessionID AND L.InvQty >= @n
        SET @n = @n + 1
    END
    EXEC ('DROP TABLE IF EXISTS [' + @T + ']')
    EXEC ('SELECT * INTO [' + @T + '] FROM #Barcode ORDER BY ItemID, iLabel')
    DROP TABLE #Barcode
END
GO
-- The bill kinds a bill picks from (ComboRM), each with the walk-in customer @UserID sells to under it.
CREATE PROCEDURE RM_spRetailList_Load @UserID nvarchar(50)
AS
    SELECT L.RetailID, L.RetailName, S.ObjectID FROM RM_tblRetailList L LEFT JOIN RM_tblRetailSetup S ON S.RetailID = L.RetailID AND S.UserID = @UserID
    WHERE L.IsLocked = 0 ORDER BY L.RetailID
GO
