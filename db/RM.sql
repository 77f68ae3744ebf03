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
-- Retail bills (RI) are sales deliveries with IsBill; aliases G and S both name the bill.
CREATE PROCEDURE RM_spSellingItem_Find @SessionID nvarchar(50), @Where nvarchar(max) = '', @OutputName nvarchar(100) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT G.* FROM SI_tblSellingItem G INNER JOIN SI_tblSellingItem S ON S.MRowID = G.MRowID' + dbo.AP_fWhere(@Where, '',
        'G.IsBill = 1 AND G.BranchID IN (SELECT CodeID FROM AP_tblSessionList WHERE SessionID = @SessionID AND CFID = ''BranchID'')')
        + ' ORDER BY G.DocumentDate, G.DocumentID'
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
    Birthday nvarchar(50) NULL,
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
-- Items to print barcodes for (RMC); @Where on the item list.
CREATE PROCEDURE RM_spBarcode @Where nvarchar(max) = ''
AS
    EXEC ('SELECT ItemID, ItemName, Barcode, InvUMID, CONVERT(decimal(28, 4), 1) AS InvQty FROM CF_tblItemList' + ISNULL(@Where, '') + ' ORDER BY ItemID')
GO
