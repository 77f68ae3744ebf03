-- CF: the master lists (catalogues) that the start-up caches (objects, items) and the ComboCF loaders read.
-- The first two columns of each list are its code and its name: the combo boxes show them.

CREATE TABLE CF_tblObjectList (
    ObjectID nvarchar(50) NOT NULL PRIMARY KEY,
    ObjectName nvarchar(250) NOT NULL,
    CodeID nvarchar(50) NULL,
    Address nvarchar(500) NULL,
    TAXCode nvarchar(50) NULL,
    Tel nvarchar(50) NULL,
    Fax nvarchar(50) NULL,
    Email nvarchar(250) NULL,
    Contact nvarchar(100) NULL,
    Title nvarchar(100) NULL,
    Mobile nvarchar(50) NULL,
    BankNo nvarchar(50) NULL,
    BankName nvarchar(250) NULL,
    BankAddress nvarchar(500) NULL,
    SwiftCode nvarchar(50) NULL,
    DebtRecAcctID nvarchar(50) NULL,
    DebtPayAcctID nvarchar(50) NULL,
    PaymentID nvarchar(50) NULL,
    DepartmentID nvarchar(50) NULL,
    UserID nvarchar(50) NULL,
    DistrictID nvarchar(50) NULL,
    ProvinceID nvarchar(50) NULL,
    ZoneID nvarchar(50) NULL,
    NationID nvarchar(50) NULL,
    ACode1ID nvarchar(50) NULL,
    ACode2ID nvarchar(50) NULL,
    ACode3ID nvarchar(50) NULL,
    ACode4ID nvarchar(50) NULL,
    ACode5ID nvarchar(50) NULL,
    InvForm nvarchar(50) NULL,
    InvCode nvarchar(50) NULL,
    InvSeri nvarchar(50) NULL,
    Buyer nvarchar(100) NULL,
    BuyMobile nvarchar(50) NULL,
    BuyEmail nvarchar(250) NULL,
    Remarks nvarchar(500) NULL,
    IsCustomer bit NOT NULL DEFAULT 0,
    IsVendor bit NOT NULL DEFAULT 0,
    IsEmployee bit NOT NULL DEFAULT 0,
    IsDenySelling bit NOT NULL DEFAULT 0,
    IsDenyPayment bit NOT NULL DEFAULT 0,
    IsOversea bit NOT NULL DEFAULT 0,
    IsNoneVAT bit NOT NULL DEFAULT 0,
    IsBorrow bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- iItem: 0 service, 1 goods, 2 part; iFGood: 1 finished good ... 3 scrap (Libs JS_Item).
CREATE TABLE CF_tblItemList (
    ItemID nvarchar(50) NOT NULL PRIMARY KEY,
    ItemName nvarchar(250) NOT NULL,
    ItemName2 nvarchar(250) NULL,
    ItemGrpID nvarchar(50) NULL,
    InvUMID nvarchar(50) NULL,
    Barcode nvarchar(50) NULL,
    iItem tinyint NOT NULL DEFAULT 1,
    iFGood tinyint NOT NULL DEFAULT 0,
    IsBuy bit NOT NULL DEFAULT 1,
    IsSell bit NOT NULL DEFAULT 1,
    IsFGood bit NOT NULL DEFAULT 0,
    IsERP bit NOT NULL DEFAULT 1,
    IsHRM bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE CF_tblItemGrpList (ItemGrpID nvarchar(50) NOT NULL PRIMARY KEY, ItemGrpName nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblAccountList (AccountID nvarchar(50) NOT NULL PRIMARY KEY, AccountName nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    OrglID nvarchar(10) NULL, IsParent bit NOT NULL DEFAULT 0, IsCash bit NOT NULL DEFAULT 0, IsDebt bit NOT NULL DEFAULT 0,
    IsInv bit NOT NULL DEFAULT 0, IsVAT bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblJobList (JobID nvarchar(50) NOT NULL PRIMARY KEY, JobName nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblCostList (CostID nvarchar(50) NOT NULL PRIMARY KEY, CostName nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblACode1List (ACode1ID nvarchar(50) NOT NULL PRIMARY KEY, ACode1Name nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblACode2List (ACode2ID nvarchar(50) NOT NULL PRIMARY KEY, ACode2Name nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblACode3List (ACode3ID nvarchar(50) NOT NULL PRIMARY KEY, ACode3Name nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblACode4List (ACode4ID nvarchar(50) NOT NULL PRIMARY KEY, ACode4Name nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblACode5List (ACode5ID nvarchar(50) NOT NULL PRIMARY KEY, ACode5Name nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
-- iStore: the kind of store (Libs ComboCF).
CREATE TABLE CF_tblStoreList (StoreID nvarchar(50) NOT NULL PRIMARY KEY, StoreName nvarchar(250) NOT NULL, BranchID nvarchar(50) NULL,
    iStore tinyint NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblLocationList (LocationID nvarchar(50) NOT NULL PRIMARY KEY, LocationName nvarchar(250) NOT NULL, StoreID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblVATList (VATID nvarchar(50) NOT NULL PRIMARY KEY, VATName nvarchar(250) NOT NULL, VATPer decimal(28, 4) NOT NULL DEFAULT 0,
    IsOutput bit NOT NULL DEFAULT 0, IsAftVAT bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblItemColorList (ColorID nvarchar(50) NOT NULL PRIMARY KEY, ColorName nvarchar(250) NOT NULL, IsDimension bit NOT NULL DEFAULT 0,
    Acreage decimal(28, 4) NOT NULL DEFAULT 0, Length decimal(28, 4) NOT NULL DEFAULT 0, Width decimal(28, 4) NOT NULL DEFAULT 0,
    Perimeter decimal(28, 4) NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblForgList (ForgID nvarchar(10) NOT NULL PRIMARY KEY, ForgName nvarchar(100) NOT NULL, ToDayRate decimal(28, 4) NOT NULL DEFAULT 1,
    IsMultiply bit NOT NULL DEFAULT 1)
GO
CREATE TABLE CF_tblNationList (NationID nvarchar(50) NOT NULL PRIMARY KEY, NationName nvarchar(250) NOT NULL, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblPaymentList (PaymentID nvarchar(50) NOT NULL PRIMARY KEY, PaymentName nvarchar(250) NOT NULL, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblPRTypeList (PRTypeID nvarchar(50) NOT NULL PRIMARY KEY, PRTypeName nvarchar(250) NOT NULL, iPRType tinyint NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblTransporterList (TransporterID nvarchar(50) NOT NULL PRIMARY KEY, TransporterName nvarchar(250) NOT NULL, RegisterNo nvarchar(50) NULL,
    Driver nvarchar(100) NULL, LicenseNo nvarchar(50) NULL, ObjectID nvarchar(50) NULL, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblBankList (BankID nvarchar(50) NOT NULL PRIMARY KEY, BankName nvarchar(250) NOT NULL, IsOwner bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblStageList (StageID nvarchar(50) NOT NULL PRIMARY KEY, StageName nvarchar(250) NOT NULL, ParentID nvarchar(50) NULL,
    IsParent bit NOT NULL DEFAULT 0, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblFactoryList (FactoryID nvarchar(50) NOT NULL PRIMARY KEY, FactoryName nvarchar(250) NOT NULL, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblMachineList (MachineID nvarchar(50) NOT NULL PRIMARY KEY, MachineName nvarchar(250) NOT NULL, IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblUMList (UMID nvarchar(50) NOT NULL PRIMARY KEY, UMName nvarchar(250) NOT NULL, DecQty tinyint NOT NULL DEFAULT 2,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblProvinceList (ProvinceID nvarchar(50) NOT NULL PRIMARY KEY, ProvinceName nvarchar(250) NOT NULL, ZoneID nvarchar(50) NULL,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblPackList (PackID nvarchar(50) NOT NULL PRIMARY KEY, PackName1 nvarchar(250) NOT NULL, PackName2 nvarchar(250) NULL,
    iPack int NOT NULL DEFAULT 0, PackText1 nvarchar(250) NULL, PackText2 nvarchar(250) NULL, PackText3 nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblComboList (ComboID nvarchar(50) NOT NULL PRIMARY KEY, ComboName1 nvarchar(250) NOT NULL, ComboName2 nvarchar(250) NULL,
    IsLocked bit NOT NULL DEFAULT 0)
GO
CREATE TABLE CF_tblItemAbcList (AbcID nvarchar(50) NOT NULL PRIMARY KEY, AbcName nvarchar(250) NOT NULL)
GO

-- Stores with the user's rights, as AP_ftBranchList: administrators, stores of the user's branch, AP_tblUserAllow 'StoreID'.
CREATE FUNCTION CF_ftStoreList (@UserID nvarchar(50))
RETURNS TABLE
AS
RETURN (
    SELECT S.StoreID, S.StoreName, S.BranchID, S.iStore, S.IsLocked,
        CONVERT(BIT, CASE WHEN U.IsAdmin = 1 OR U.BranchID = S.BranchID
            OR EXISTS (SELECT 1 FROM AP_tblUserAllow A WHERE A.CFID = 'StoreID' AND A.CodeID = S.StoreID AND A.IsRead = 1
                AND (A.UserID = @UserID OR A.UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID))) THEN 1 ELSE 0 END) AS IsRead,
        CONVERT(BIT, CASE WHEN U.IsAdmin = 1 OR U.BranchID = S.BranchID
            OR EXISTS (SELECT 1 FROM AP_tblUserAllow A WHERE A.CFID = 'StoreID' AND A.CodeID = S.StoreID AND A.IsWrite = 1
                AND (A.UserID = @UserID OR A.UserID IN (SELECT GroupID FROM AP_tblUserMap WHERE UserID = @UserID))) THEN 1 ELSE 0 END) AS IsWrite
    FROM CF_tblStoreList S LEFT JOIN AP_tblUserList U ON U.UserID = @UserID
)
GO
-- The objects (customers, vendors, employees) for the user's cache (Libs JS_Object): every object may be read; an object
-- assigned to a user (UserID) is written only by that user and the administrators. @Where is the caller's " WHERE ...".
CREATE PROCEDURE CF_spObjectList_Get @UserID nvarchar(50), @Where nvarchar(max) = ''
AS
BEGIN
    DECLARE @SQL nvarchar(max)
    SET @SQL = 'SELECT * FROM (SELECT O.ObjectID, O.ObjectName, O.Address, O.TAXCode, O.Tel, O.Contact, O.CodeID, O.DepartmentID, O.UserID, '
        + 'O.PaymentID, O.DebtRecAcctID, O.DebtPayAcctID, O.IsCustomer, O.IsVendor, O.IsEmployee, O.IsLocked, CONVERT(BIT, 1) AS IsRead, '
        + 'CONVERT(BIT, CASE WHEN ISNULL(U.IsAdmin, 0) = 1 OR ISNULL(O.UserID, '''') IN ('''', @UserID) THEN 1 ELSE 0 END) AS IsWrite '
        + 'FROM CF_tblObjectList O LEFT JOIN AP_tblUserList U ON U.UserID = @UserID) AS O ' + ISNULL(@Where, '') + ' ORDER BY ObjectID'
    EXEC sp_executesql @SQL, N'@UserID nvarchar(50)', @UserID = @UserID
END
GO
-- The items for the cache (Libs JS_Item); @Where is the caller's " WHERE (IsERP=1)" or " WHERE (IsHRM=1)".
CREATE PROCEDURE CF_spItemList_Get @Where nvarchar(max) = ''
AS
    EXEC ('SELECT ItemID, ItemName, ItemGrpID, InvUMID, Barcode, iItem, iFGood, IsBuy, IsSell, IsFGood, IsERP, IsHRM, IsLocked '
        + 'FROM CF_tblItemList ' + ISNULL(@Where, '') + ' ORDER BY ItemID')
GO
